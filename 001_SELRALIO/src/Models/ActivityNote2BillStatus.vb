' Holds one bill status, a number and its description, in a private structure behind two
' properties, with IEditableObject rollback and a Validate step. BeginEdit copies the structure,
' CancelEdit puts the copy back and EndEdit discards it, and a flag ignores calls that come out of
' that order. Validate passes the number as required and the description with a limit of 50.
Imports IxlaZo.Common
Imports IxlaZo.Validation

Namespace Models

    Public Class ActivityNote2BillStatus
        Implements System.ComponentModel.IEditableObject

        ''' <summary>
        ''' Being a structure, this field is copied by value when BeginEdit assigns it, so the
        ''' snapshot does not share state with it.
        ''' </summary>
        Private objActivityNote2BillStatusData As ActivityNote2BillStatusData
        Private backupData As ActivityNote2BillStatusData
        Private inTransaction As Boolean = False

        Sub New()
            objActivityNote2BillStatusData = New ActivityNote2BillStatusData
        End Sub

        ''' <summary>
        ''' Both values are stored as given; only Validate looks at the description's length.
        ''' </summary>
        Sub New(ByVal billStatus As Integer, ByVal billStatusDesc As String)
            objActivityNote2BillStatusData = New ActivityNote2BillStatusData

            objActivityNote2BillStatusData.billStatus = billStatus
            objActivityNote2BillStatusData.billStatusDesc = billStatusDesc

        End Sub

        Public Property BillStatus() As Integer
            Get
                Return objActivityNote2BillStatusData.billStatus
            End Get
            Set(ByVal value As Integer)
                objActivityNote2BillStatusData.billStatus = value
            End Set
        End Property

        Public Property BillStatusDesc() As String
            Get
                Return objActivityNote2BillStatusData.billStatusDesc
            End Get
            Set(ByVal value As String)
                objActivityNote2BillStatusData.billStatusDesc = value
            End Set
        End Property

        ''' <summary>
        ''' A second BeginEdit before EndEdit or CancelEdit keeps the first snapshot.
        ''' </summary>
        Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
            If (Not (inTransaction)) Then
                backupData = objActivityNote2BillStatusData
                inTransaction = True
            End If
        End Sub

        Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
            If (inTransaction) Then
                ' Example: the description is "Open" at BeginEdit and "Closed" afterwards;
                ' CancelEdit brings back "Open".
                objActivityNote2BillStatusData = backupData
                inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
            If (inTransaction) Then
                backupData = Nothing
                inTransaction = False
            End If
        End Sub

        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            ' billStatus is a plain Integer, so it always holds a number, 0 by default. What
            ' counts as missing is decided by the validator.
            objFieldValidator.ValidateRequired(Me.objActivityNote2BillStatusData.billStatus, "Bill Status")
            objFieldValidator.ValidateValueLength(Me.objActivityNote2BillStatusData.billStatusDesc, 50, "Bill Status Desc")
        End Sub

        Public Structure ActivityNote2BillStatusData
            Friend billStatus As Integer
            Friend billStatusDesc As String
        End Structure

    End Class

End Namespace
