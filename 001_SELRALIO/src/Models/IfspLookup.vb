' Links a child to one IFSP entry through its id and a year label, as a small editable lookup
' record. The three values share one structure that BeginEdit copies and CancelEdit restores.
' Validate sends them to a caller-supplied FieldValidator.
Option Strict On

Imports IxlaZo.Validation
Namespace Models
Public Class IfspLookup
    Implements System.ComponentModel.IEditableObject

    ''' <summary>
    ''' Because this is a Structure, one assignment copies all three fields, which is what the edit
    ''' snapshot relies on.
    ''' </summary>
    Public Structure IfspLookupData
        Friend ifspid As Long
        Friend childID As Long
        ''' <summary>
        ''' iFSPYear is free text rather than a number or date, so no year format is enforced here,
        ''' only a length limit.
        ''' </summary>
        Friend iFSPYear As String
    End Structure

    Private objIfspLookupData As IfspLookupData
    Private backupData As IfspLookupData
    Private inTransaction As Boolean = False

#Region " Constructor Logic "

    Public Sub New()
        objIfspLookupData = New IfspLookupData()
    End Sub

    ''' <summary>
    ''' Stores the three arguments unchanged. ifspid and childID are both Long, so swapping them
    ''' would compile.
    ''' </summary>
    Public Sub New(ByVal ifspid As Long, ByVal childID As Long, ByVal iFSPYear As String)
        objIfspLookupData = New IfspLookupData()

        Me.objIfspLookupData.ifspid = ifspid
        Me.objIfspLookupData.childID = childID
        Me.objIfspLookupData.iFSPYear = iFSPYear
    End Sub

#End Region

#Region " Public Properties "

    Public Property Ifspid() As Long
        Get
            Return Me.objIfspLookupData.ifspid
        End Get
        Set(ByVal Value As Long)
            Me.objIfspLookupData.ifspid = Value
        End Set
    End Property

    Public Property ChildID() As Long
        Get
            Return Me.objIfspLookupData.childID
        End Get
        Set(ByVal Value As Long)
            Me.objIfspLookupData.childID = Value
        End Set
    End Property

    Public Property IFSPYear() As String
        Get
            Return Me.objIfspLookupData.iFSPYear
        End Get
        Set(ByVal Value As String)
            Me.objIfspLookupData.iFSPYear = Value
        End Set
    End Property

#End Region

#Region " IEditableObject "

    ''' <summary>
    ''' The first BeginEdit fixes the restore point and later calls are ignored. EndEdit keeps the
    ''' current values, and CancelEdit reverts to the restore point.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            Me.backupData = objIfspLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            Me.objIfspLookupData = backupData
            inTransaction = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            Me.backupData = New IfspLookupData()
            inTransaction = False
        End If
    End Sub

#End Region

#Region " Validation Logic "

    ''' <summary>
    ''' Both ids are value types, so any "required" rule for them, such as rejecting 0, belongs to
    ''' FieldValidator.
    ''' </summary>
    Public Sub Validate(ByVal objFieldValidator As FieldValidator)
        objFieldValidator.ValidateRequired(objIfspLookupData.ifspid, "Ifspid")
        objFieldValidator.ValidateRequired(objIfspLookupData.childID, "Child ID")
        ' The year label may be up to 120 characters. The display label "I FSPYear" is the text
        ' the validator receives for messages.
        objFieldValidator.ValidateValueLength(objIfspLookupData.iFSPYear, 120, "I FSPYear")
    End Sub

#End Region

End Class
End Namespace
