' Represents one sex lookup entry as an Integer sexID and a string label, bindable through two
' properties. IEditableObject works through a snapshot of the private structure, taken once per
' edit session and restored on CancelEdit.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class SexLookup
    Implements IEditableObject

    Public Structure SexLookupData
        Friend sexID As Integer
        Friend sex As String
    End Structure
    Private objSexLookupData As New SexLookupData
    Private backupData As SexLookupData
    Private inTransaction As Boolean = False

    Sub New()
    End Sub

    ''' <summary>
    ''' Sets both fields directly; with the parameterless constructor instead, sexID stays 0 and sex
    ''' stays Nothing.
    ''' </summary>
    Sub New(ByVal sexID As Integer _
                , ByVal sex As String)

        objSexLookupData.sexID = sexID
        objSexLookupData.sex = sex
    End Sub

    Public Property SexID() As Integer
        Get
            Return objSexLookupData.sexID
        End Get
        Set(ByVal Value As Integer)
            objSexLookupData.sexID = Value
        End Set
    End Property

    Public Property Sex() As String
        Get
            Return objSexLookupData.sex
        End Get
        Set(ByVal Value As String)
            objSexLookupData.sex = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            backupData = objSexLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        ' The guard makes a CancelEdit outside an edit session keep the current values instead of
        ' loading the empty backup.
        If inTransaction Then
            objSexLookupData = backupData
            inTransaction = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            backupData = Nothing
            inTransaction = False
        End If
    End Sub

    Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

        objFieldValidator.ValidateRequired(objSexLookupData.sexID, "Sex ID")

        ' Checks the label against 50 characters using the working copy, uncommitted edits
        ' included.
        objFieldValidator.ValidateValueLength(objSexLookupData.sex, 50, "Sex")

    End Sub

End Class
End Namespace
