' Models a service coordinator record: an ID, scid, name, company, postal address, several phone,
' fax and cellular numbers, email, an optional io value, an inactive flag, a login name and
' password, and two notes. All 24 values live in the SvcCoordData structure, so BeginEdit can
' snapshot the whole record with one assignment and CancelEdit can restore it the same way, while
' inTransaction tracks whether a snapshot is live. The properties pass straight through to the
' working copy, and Validate runs required checks on two fields and length checks on all 21 string
' fields.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class SvcCoord
    Implements IEditableObject

    ''' <summary>
    ''' A field added here must also be added to the constructor, to a property and to Validate;
    ''' BeginEdit and CancelEdit pick it up by themselves because they copy the whole structure.
    ''' </summary>
    Public Structure SvcCoordData
        Friend svcCoordID As Long
        Friend scid As String
        Friend lastName As String
        Friend firstName As String
        Friend company As String
        Friend add1 As String
        Friend add2 As String
        Friend city As String
        Friend state As String
        Friend zip As String
        Friend phone1 As String
        Friend phone1Ext As String
        Friend phone2 As String
        Friend phone2Ext As String
        Friend fax As String
        Friend cellular1 As String
        Friend cellular2 As String
        Friend email As String
        ''' <summary>
        ''' Nullable, so the record can hold no io value at all; it is the only field Validate never
        ''' passes to the validator.
        ''' </summary>
        Friend io As System.Nullable(Of Integer)
        ''' <summary>
        ''' Plain Boolean, so it always holds True or False and is False when the parameterless
        ''' constructor is used.
        ''' </summary>
        Friend inactive As Boolean
        Friend userName As String
        Friend password As String
        Friend note1 As String
        Friend note2 As String
    End Structure

    ''' <summary>
    ''' The working copy that every property reads and writes; New on a structure gives the same
    ''' defaults as leaving it uninitialised.
    ''' </summary>
    Private objSvcCoordData As New SvcCoordData
    ''' <summary>
    ''' Meaningful only while inTransaction is True; outside a session it holds default values.
    ''' </summary>
    Private backupData As SvcCoordData
    Private inTransaction As Boolean = False

    ''' <summary>
    ''' Leaves every string Nothing, svcCoordID 0, io without a value and inactive False.
    ''' </summary>
    Sub New()
    End Sub

    ''' <summary>
    ''' Twenty-four positional parameters, mostly String: a call that swaps two neighbouring
    ''' strings, such as phone1 and phone1Ext, still compiles, so named arguments make the mapping
    ''' explicit.
    ''' </summary>
    Sub New(ByVal svcCoordID As Long _
                , ByVal scid As String _
                , ByVal lastName As String _
                , ByVal firstName As String _
                , ByVal company As String _
                , ByVal add1 As String _
                , ByVal add2 As String _
                , ByVal city As String _
                , ByVal state As String _
                , ByVal zip As String _
                , ByVal phone1 As String _
                , ByVal phone1Ext As String _
                , ByVal phone2 As String _
                , ByVal phone2Ext As String _
                , ByVal fax As String _
                , ByVal cellular1 As String _
                , ByVal cellular2 As String _
                , ByVal email As String _
                , ByVal io As System.Nullable(Of Integer) _
                , ByVal inactive As Boolean _
                , ByVal userName As String _
                , ByVal password As String _
                , ByVal note1 As String _
                , ByVal note2 As String)

        ' Each argument is copied as is into the working structure; no trimming, checking or
        ' length limit applies until Validate is called.
        objSvcCoordData.svcCoordID = svcCoordID
        objSvcCoordData.scid = scid
        objSvcCoordData.lastName = lastName
        objSvcCoordData.firstName = firstName
        objSvcCoordData.company = company
        objSvcCoordData.add1 = add1
        objSvcCoordData.add2 = add2
        objSvcCoordData.city = city
        objSvcCoordData.state = state
        objSvcCoordData.zip = zip
        objSvcCoordData.phone1 = phone1
        objSvcCoordData.phone1Ext = phone1Ext
        objSvcCoordData.phone2 = phone2
        objSvcCoordData.phone2Ext = phone2Ext
        objSvcCoordData.fax = fax
        objSvcCoordData.cellular1 = cellular1
        objSvcCoordData.cellular2 = cellular2
        objSvcCoordData.email = email
        objSvcCoordData.io = io
        objSvcCoordData.inactive = inactive
        objSvcCoordData.userName = userName
        objSvcCoordData.password = password
        objSvcCoordData.note1 = note1
        objSvcCoordData.note2 = note2
    End Sub

    Public Property SvcCoordID() As Long
        Get
            Return objSvcCoordData.svcCoordID
        End Get
        Set(ByVal Value As Long)
            objSvcCoordData.svcCoordID = Value
        End Set
    End Property

    ''' <summary>
    ''' Scid is a String separate from the Long SvcCoordID; Validate caps it at 10 characters, the
    ''' tightest limit in this record.
    ''' </summary>
    Public Property Scid() As String
        Get
            Return objSvcCoordData.scid
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.scid = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return objSvcCoordData.lastName
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.lastName = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return objSvcCoordData.firstName
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.firstName = Value
        End Set
    End Property

    Public Property Company() As String
        Get
            Return objSvcCoordData.company
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.company = Value
        End Set
    End Property

    Public Property Add1() As String
        Get
            Return objSvcCoordData.add1
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.add1 = Value
        End Set
    End Property

    Public Property Add2() As String
        Get
            Return objSvcCoordData.add2
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.add2 = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return objSvcCoordData.city
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.city = Value
        End Set
    End Property

    Public Property State() As String
        Get
            Return objSvcCoordData.state
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.state = Value
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return objSvcCoordData.zip
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.zip = Value
        End Set
    End Property

    Public Property Phone1() As String
        Get
            Return objSvcCoordData.phone1
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.phone1 = Value
        End Set
    End Property

    Public Property Phone1Ext() As String
        Get
            Return objSvcCoordData.phone1Ext
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.phone1Ext = Value
        End Set
    End Property

    Public Property Phone2() As String
        Get
            Return objSvcCoordData.phone2
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.phone2 = Value
        End Set
    End Property

    Public Property Phone2Ext() As String
        Get
            Return objSvcCoordData.phone2Ext
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.phone2Ext = Value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return objSvcCoordData.fax
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.fax = Value
        End Set
    End Property

    Public Property Cellular1() As String
        Get
            Return objSvcCoordData.cellular1
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.cellular1 = Value
        End Set
    End Property

    Public Property Cellular2() As String
        Get
            Return objSvcCoordData.cellular2
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.cellular2 = Value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return objSvcCoordData.email
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.email = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the Nullable wrapper itself, so callers must check HasValue before reading Value.
    ''' </summary>
    Public Property Io() As System.Nullable(Of Integer)
        Get
            Return objSvcCoordData.io
        End Get
        Set(ByVal Value As System.Nullable(Of Integer))
            objSvcCoordData.io = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter writes straight to the working copy like the others, so toggling the flag outside
    ''' an edit session cannot be cancelled.
    ''' </summary>
    Public Property Inactive() As Boolean
        Get
            Return objSvcCoordData.inactive
        End Get
        Set(ByVal Value As Boolean)
            objSvcCoordData.inactive = Value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return objSvcCoordData.userName
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.userName = Value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return objSvcCoordData.password
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.password = Value
        End Set
    End Property

    Public Property Note1() As String
        Get
            Return objSvcCoordData.note1
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.note1 = Value
        End Set
    End Property

    Public Property Note2() As String
        Get
            Return objSvcCoordData.note2
        End Get
        Set(ByVal Value As String)
            objSvcCoordData.note2 = Value
        End Set
    End Property


    ''' <summary>
    ''' If BeginEdit is called again before EndEdit or CancelEdit, the first snapshot is kept, so a
    ''' cancel returns to the state from before the first call of the session.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            ' One assignment copies all 24 fields; strings are immutable, so later setter calls
            ' cannot alter the saved references.
            backupData = objSvcCoordData
            inTransaction = True
        End If
    End Sub

    ''' <summary>
    ''' Example: Zip is "12345", BeginEdit runs, Zip is set to "99999", CancelEdit runs; Zip reads
    ''' "12345" again, and a second CancelEdit does nothing because inTransaction is already False.
    ''' </summary>
    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            ' Restores every field at once, so a cancelled edit that touched several properties,
            ' such as City, State and Zip, reverts all of them together.
            objSvcCoordData = backupData
            inTransaction = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            ' Discards the snapshot by resetting the structure to defaults, so the committed
            ' values remain only in objSvcCoordData.
            backupData = Nothing
            inTransaction = False
        End If
    End Sub

    ''' <summary>
    ''' Every check reads objSvcCoordData, so during an open edit the pending values are validated
    ''' rather than the snapshot, and the transaction state is left unchanged.
    ''' </summary>
    Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

        ' The two required checks come first, then the length checks follow in structure order,
        ' and io is skipped.
        objFieldValidator.ValidateRequired(objSvcCoordData.svcCoordID, "Svc Coord ID")

        objFieldValidator.ValidateRequired(objSvcCoordData.inactive, "Inactive")

        objFieldValidator.ValidateValueLength(objSvcCoordData.scid, 10, "Scid")

        objFieldValidator.ValidateValueLength(objSvcCoordData.lastName, 50, "Last Name")

        objFieldValidator.ValidateValueLength(objSvcCoordData.firstName, 50, "First Name")

        objFieldValidator.ValidateValueLength(objSvcCoordData.company, 250, "Company")

        objFieldValidator.ValidateValueLength(objSvcCoordData.add1, 250, "Add1")

        objFieldValidator.ValidateValueLength(objSvcCoordData.add2, 250, "Add2")

        objFieldValidator.ValidateValueLength(objSvcCoordData.city, 50, "City")

        objFieldValidator.ValidateValueLength(objSvcCoordData.state, 50, "State")

        ' Zip and the phone, fax and cellular numbers share a 20-character limit, while the two
        ' extension fields get 50.
        objFieldValidator.ValidateValueLength(objSvcCoordData.zip, 20, "Zip")

        objFieldValidator.ValidateValueLength(objSvcCoordData.phone1, 20, "Phone1")

        objFieldValidator.ValidateValueLength(objSvcCoordData.phone1Ext, 50, "Phone1 Ext")

        objFieldValidator.ValidateValueLength(objSvcCoordData.phone2, 20, "Phone2")

        objFieldValidator.ValidateValueLength(objSvcCoordData.phone2Ext, 50, "Phone2 Ext")

        objFieldValidator.ValidateValueLength(objSvcCoordData.fax, 20, "Fax")

        objFieldValidator.ValidateValueLength(objSvcCoordData.cellular1, 20, "Cellular1")

        objFieldValidator.ValidateValueLength(objSvcCoordData.cellular2, 20, "Cellular2")

        objFieldValidator.ValidateValueLength(objSvcCoordData.email, 50, "Email")

        ' The login name is limited to 20 characters, the same limit as the password check that
        ' follows.
        objFieldValidator.ValidateValueLength(objSvcCoordData.userName, 20, "User Name")

        objFieldValidator.ValidateValueLength(objSvcCoordData.password, 20, "Password")

        ' Both notes share the 250 limit used for company and the two address lines.
        objFieldValidator.ValidateValueLength(objSvcCoordData.note1, 250, "Note1")

        objFieldValidator.ValidateValueLength(objSvcCoordData.note2, 250, "Note2")

    End Sub

End Class
End Namespace
