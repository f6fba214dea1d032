' Pairs an integer rate-extra ID with a description, validates the pair through a FieldValidator,
' and supports IEditableObject edit sessions. The live pair and its backup share one private
' structure type. Because structures are copied by value, later property sets do not affect the
' backup. An edit runs BeginEdit, then property changes, then CancelEdit to roll back or EndEdit
' to keep them.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupServiceRateExtra
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupServiceRateExtraData
            Friend rateExtraID As Integer
            Friend rateExtraDesc As String
        End Structure

        ''' <summary>
        ''' Written by BeginEdit, read by CancelEdit and reset by EndEdit.
        ''' </summary>
        Private objChildDbLookupServiceRateExtraData As ChildDbLookupServiceRateExtraData
        Private backupData As ChildDbLookupServiceRateExtraData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property RateExtraID() As Integer
            Get
                Return objChildDbLookupServiceRateExtraData.rateExtraID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupServiceRateExtraData.rateExtraID = Value
            End Set
        End Property
        Public Property RateExtraDesc() As String
            Get
                Return objChildDbLookupServiceRateExtraData.rateExtraDesc
            End Get
            Set(ByVal Value As String)
                objChildDbLookupServiceRateExtraData.rateExtraDesc = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            objChildDbLookupServiceRateExtraData = New ChildDbLookupServiceRateExtraData()
        End Sub

        Public Sub New(ByVal rateExtraID As Integer, ByVal rateExtraDesc As String)
            ' Chains to New() so both constructors share the same starting point, then sets both
            ' values through the properties.
            Me.New()
            Me.RateExtraID = rateExtraID
            Me.RateExtraDesc = rateExtraDesc
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupServiceRateExtraData.rateExtraID, "Rate Extra ID")
            ' The description limit is 150 characters; the ID is handed to the required check.
            objFieldValidator.ValidateValueLength(objChildDbLookupServiceRateExtraData.rateExtraDesc, 150, "Rate Extra Desc")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                Me.backupData = objChildDbLookupServiceRateExtraData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                ' With ID 4 saved, setting RateExtraID to 9 and cancelling brings it back to 4,
                ' and inTransaction drops to False.
                objChildDbLookupServiceRateExtraData = backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
