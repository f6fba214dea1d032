' Stores an integer rate-change ID with a description string, checks them against a
' FieldValidator, and implements IEditableObject for undoable edits. The values are kept in a
' private structure. BeginEdit copies it into backupData, CancelEdit copies it back, and EndEdit
' resets the copy. Each edit method checks inTransaction first, so calling CancelEdit or EndEdit
' with no edit open, or BeginEdit twice, changes nothing.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupServiceRateChange
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupServiceRateChangeData
            Friend rateChangeID As Integer
            Friend rateChangeDesc As String
        End Structure

        Private objChildDbLookupServiceRateChangeData As ChildDbLookupServiceRateChangeData
        Private backupData As ChildDbLookupServiceRateChangeData
        ''' <summary>
        ''' Starts False, so no snapshot exists until BeginEdit runs.
        ''' </summary>
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property RateChangeID() As Integer
            Get
                Return objChildDbLookupServiceRateChangeData.rateChangeID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupServiceRateChangeData.rateChangeID = Value
            End Set
        End Property
        Public Property RateChangeDesc() As String
            Get
                Return objChildDbLookupServiceRateChangeData.rateChangeDesc
            End Get
            Set(ByVal Value As String)
                objChildDbLookupServiceRateChangeData.rateChangeDesc = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            ' Leaves RateChangeID at 0 and RateChangeDesc at Nothing.
            objChildDbLookupServiceRateChangeData = New ChildDbLookupServiceRateChangeData()
        End Sub

        Public Sub New(ByVal rateChangeID As Integer, ByVal rateChangeDesc As String)
            Me.New()
            Me.RateChangeID = rateChangeID
            Me.RateChangeDesc = rateChangeDesc
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupServiceRateChangeData.rateChangeID, "Rate Change ID")
            ' The description is checked against a 150-character limit and the ID against the
            ' validator's required rule.
            objFieldValidator.ValidateValueLength(objChildDbLookupServiceRateChangeData.rateChangeDesc, 150, "Rate Change Desc")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                Me.backupData = objChildDbLookupServiceRateChangeData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                objChildDbLookupServiceRateChangeData = backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                ' Accepting the edit keeps the current values; assigning Nothing to the structure
                ' zeroes it, so no stale copy stays behind.
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
