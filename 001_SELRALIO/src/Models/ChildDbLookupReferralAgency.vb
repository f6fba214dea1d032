' Represents an integer agency ID paired with an agency name, validated through a FieldValidator
' and editable under IEditableObject rules. The data lives in a private structure. It is copied
' whole into backupData when an edit starts and copied back if the edit is cancelled. The
' inTransaction flag ties the three edit methods together, so only the first BeginEdit takes a
' snapshot and only an open edit can be cancelled or ended.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupReferralAgency
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupReferralAgencyData
            Friend agencyID As Integer
            Friend agencyName As String
        End Structure

        Private objChildDbLookupReferralAgencyData As ChildDbLookupReferralAgencyData
        Private backupData As ChildDbLookupReferralAgencyData
        ''' <summary>
        ''' False outside an edit; BeginEdit sets it, and CancelEdit or EndEdit clear it.
        ''' </summary>
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property AgencyID() As Integer
            Get
                Return objChildDbLookupReferralAgencyData.agencyID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupReferralAgencyData.agencyID = Value
            End Set
        End Property
        Public Property AgencyName() As String
            Get
                Return objChildDbLookupReferralAgencyData.agencyName
            End Get
            Set(ByVal Value As String)
                objChildDbLookupReferralAgencyData.agencyName = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            objChildDbLookupReferralAgencyData = New ChildDbLookupReferralAgencyData()
        End Sub

        Public Sub New(ByVal agencyID As Integer, ByVal agencyName As String)
            Me.New()
            Me.AgencyID = agencyID
            Me.AgencyName = agencyName
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupReferralAgencyData.agencyID, "Agency ID")
            ' The name is checked against a 150-character limit and the ID against the validator's
            ' required rule.
            objFieldValidator.ValidateValueLength(objChildDbLookupReferralAgencyData.agencyName, 150, "Agency Name")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                Me.backupData = objChildDbLookupReferralAgencyData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                objChildDbLookupReferralAgencyData = backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                ' Clearing the snapshot leaves the edited values in place, committing them; a
                ' CancelEdit after this does nothing because the flag is already False.
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
