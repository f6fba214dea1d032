' Keeps an integer SvcTypeID and an SvcName string, validates them with a FieldValidator, and
' supports IEditableObject editing. The two values are grouped in a private structure, so the
' whole state can be saved and restored with one assignment each. BeginEdit, CancelEdit and
' EndEdit share the inTransaction flag. It allows only one snapshot per edit and makes cancel or
' end do nothing when no edit is open.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupServiceType
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupServiceTypeData
            Friend svcTypeID As Integer
            Friend svcName As String
        End Structure

        Private objChildDbLookupServiceTypeData As ChildDbLookupServiceTypeData
        Private backupData As ChildDbLookupServiceTypeData
        ''' <summary>
        ''' True from the first BeginEdit until CancelEdit or EndEdit.
        ''' </summary>
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property SvcTypeID() As Integer
            Get
                Return objChildDbLookupServiceTypeData.svcTypeID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupServiceTypeData.svcTypeID = Value
            End Set
        End Property
        Public Property SvcName() As String
            Get
                Return objChildDbLookupServiceTypeData.svcName
            End Get
            Set(ByVal Value As String)
                objChildDbLookupServiceTypeData.svcName = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            ' Defaults are SvcTypeID 0 and SvcName Nothing.
            objChildDbLookupServiceTypeData = New ChildDbLookupServiceTypeData()
        End Sub

        Public Sub New(ByVal svcTypeID As Integer, ByVal svcName As String)
            Me.New()
            Me.SvcTypeID = svcTypeID
            Me.SvcName = svcName
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupServiceTypeData.svcTypeID, "Svc Type ID")
            ' SvcName is capped at 50 characters; SvcTypeID goes to the required check.
            objFieldValidator.ValidateValueLength(objChildDbLookupServiceTypeData.svcName, 50, "Svc Name")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                ' Copies the structure by value, so later property sets leave this snapshot
                ' untouched.
                Me.backupData = objChildDbLookupServiceTypeData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                objChildDbLookupServiceTypeData = backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                ' Discards the snapshot; the values changed during the edit stay.
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
