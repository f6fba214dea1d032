' Keeps one lookup row, an integer ID and a text code, in a private structure and lets a caller
' edit it with undo through IEditableObject. BeginEdit snapshots the structure, CancelEdit
' restores the snapshot, and EndEdit drops it. inTransaction makes any of these calls made out of
' that order do nothing. Validate passes the live values to a caller-supplied FieldValidator.
Namespace Models

    Public Class ChildDbLookupDiagCode1
        Implements ComponentModel.IEditableObject

#Region " Member Variables "

        Private objChildDbLookupDiagCode1Data As ChildDbLookupDiagCode1Data
        Private backupData As ChildDbLookupDiagCode1Data
        Private inTransaction As Boolean = False

        ''' <summary>
        ''' A value type, so assigning it copies both fields; that is why backupData is a true
        ''' snapshot and not another view of the live data.
        ''' </summary>
        Public Structure ChildDbLookupDiagCode1Data
            Friend diagID As Int32
            Friend diagCode As String
        End Structure

#End Region

#Region " Constructors "

        Public Sub New()
            Me.objChildDbLookupDiagCode1Data = New ChildDbLookupDiagCode1Data()
        End Sub

        Public Sub New(ByVal diagID As Int32, ByVal diagCode As String)
            Me.New()

            Me.objChildDbLookupDiagCode1Data.diagID = diagID
            Me.objChildDbLookupDiagCode1Data.diagCode = diagCode
        End Sub

#End Region

#Region " Public Methods "

        Public Property DiagID() As Int32
            Get
                Return Me.objChildDbLookupDiagCode1Data.diagID
            End Get
            Set(ByVal Value As Int32)
                ' Writes to the live structure whether or not an edit is open, so only changes
                ' made after BeginEdit can be rolled back.
                Me.objChildDbLookupDiagCode1Data.diagID = value
            End Set
        End Property

        Public Property DiagCode() As String
            Get
                Return Me.objChildDbLookupDiagCode1Data.diagCode
            End Get
            Set(ByVal Value As String)
                Me.objChildDbLookupDiagCode1Data.diagCode = value
            End Set
        End Property

#End Region

#Region " Transactional Code Implementation "

        Public Sub BeginEdit() Implements ComponentModel.IEditableObject.BeginEdit
            ' A nested BeginEdit is ignored, so the first snapshot is kept. Example: begin with
            ' code "A", set "B", begin again, set "C", cancel, and the code is "A" again.
            If (Not Me.inTransaction) Then
                Me.backupData = Me.objChildDbLookupDiagCode1Data
                Me.inTransaction = True
            End If
        End Sub

        Public Sub CancelEdit() Implements ComponentModel.IEditableObject.CancelEdit
            If (Me.inTransaction) Then
                Me.objChildDbLookupDiagCode1Data = Me.backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements ComponentModel.IEditableObject.EndEdit
            If (Me.inTransaction) Then
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub

#End Region

#Region " Validation Code Implementation "

        Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)
            ' The checks run in order: ID required, code required, then code length of at most 20.
            ' If the validator throws, the checks after the failing one do not run.
            objFieldValidator.ValidateRequired(Me.objChildDbLookupDiagCode1Data.diagID, "Diag ID")
            objFieldValidator.ValidateRequired(Me.objChildDbLookupDiagCode1Data.diagCode, "Diag Code")
            objFieldValidator.ValidateValueLength(Me.objChildDbLookupDiagCode1Data.diagCode, 20, "Diag Code")
        End Sub

#End Region

    End Class

End Namespace
