' Holds one bill-history record in a private structure and lets a bound editor change it, with the
' option to roll the change back. Every property reads or writes a field of that structure, so the
' structure is the record's only data. BeginEdit copies the structure into a second field,
' CancelEdit copies it back, and EndEdit drops the copy. A flag keeps these three calls paired.
' Validate gives the current field values to a caller-supplied FieldValidator, each with a label
' and, for text, a maximum length.
Imports IxlaZo.Common
Imports IxlaZo.Validation

Namespace Models

    ''' <summary>
    ''' Implementing IEditableObject lets data-binding code call BeginEdit, CancelEdit and EndEdit
    ''' around an edit. The class raises no change notifications of its own.
    ''' </summary>
    Public Class ActivityNote2BillHistory
        Implements System.ComponentModel.IEditableObject

        ''' <summary>
        ''' The live record. ActivityNote2BillHistoryData is a Structure, so this field holds the
        ''' values themselves rather than a reference, and assigning it copies every field.
        ''' </summary>
        Private objActivityNote2BillHistoryData As ActivityNote2BillHistoryData
        ''' <summary>
        ''' Snapshot taken by BeginEdit. It is a separate structure copy, so later property sets on
        ''' the live record do not reach it, and that is what lets CancelEdit undo them.
        ''' </summary>
        Private backupData As ActivityNote2BillHistoryData
        ''' <summary>
        ''' True from BeginEdit until the matching EndEdit or CancelEdit. It stops a second
        ''' BeginEdit from overwriting the snapshot, and it makes a stray EndEdit or CancelEdit do
        ''' nothing.
        ''' </summary>
        Private inTransaction As Boolean = False

        ''' <summary>
        ''' Starts from a default structure: BillNum is 0, every Nullable field has no value and
        ''' every string is Nothing.
        ''' </summary>
        Sub New()
            objActivityNote2BillHistoryData = New ActivityNote2BillHistoryData
        End Sub

        ''' <summary>
        ''' Copies each argument into the matching structure field, in parameter order. Nothing is
        ''' checked or trimmed here, so the length limits apply only through Validate.
        ''' </summary>
        Sub New(ByVal billNum As Long, ByVal childID As Nullable(Of Long), ByVal lastName As String, ByVal firstName As String, ByVal ifspid As Nullable(Of Long), ByVal serviceID As Nullable(Of Long), ByVal svcName As String, ByVal clinicianID As Nullable(Of Long), ByVal scid As String, ByVal sCName As String, ByVal dateSvc As Nullable(Of Date), ByVal totalMinutes As Nullable(Of Integer), ByVal totalUnits As Nullable(Of Integer), ByVal billStatus As Nullable(Of Integer), ByVal dateBilled As Nullable(Of Date), ByVal billingID As Nullable(Of Long), ByVal sessionID As String, ByVal dateCreated As Nullable(Of Date), ByVal billDesc As String, ByVal errorID As Nullable(Of Integer), ByVal errorDesc As String, ByVal comment As String)
            objActivityNote2BillHistoryData = New ActivityNote2BillHistoryData

            objActivityNote2BillHistoryData.billNum = billNum
            objActivityNote2BillHistoryData.childID = childID
            objActivityNote2BillHistoryData.lastName = lastName
            objActivityNote2BillHistoryData.firstName = firstName
            objActivityNote2BillHistoryData.ifspid = ifspid
            objActivityNote2BillHistoryData.serviceID = serviceID
            objActivityNote2BillHistoryData.svcName = svcName
            objActivityNote2BillHistoryData.clinicianID = clinicianID
            objActivityNote2BillHistoryData.scid = scid
            objActivityNote2BillHistoryData.sCName = sCName
            objActivityNote2BillHistoryData.dateSvc = dateSvc
            objActivityNote2BillHistoryData.totalMinutes = totalMinutes
            objActivityNote2BillHistoryData.totalUnits = totalUnits
            objActivityNote2BillHistoryData.billStatus = billStatus
            objActivityNote2BillHistoryData.dateBilled = dateBilled
            objActivityNote2BillHistoryData.billingID = billingID
            objActivityNote2BillHistoryData.sessionID = sessionID
            objActivityNote2BillHistoryData.dateCreated = dateCreated
            objActivityNote2BillHistoryData.billDesc = billDesc
            objActivityNote2BillHistoryData.errorID = errorID
            objActivityNote2BillHistoryData.errorDesc = errorDesc
            objActivityNote2BillHistoryData.comment = comment

        End Sub

        ''' <summary>
        ''' BillNum is the only non-nullable number in the record, so a new default instance reports
        ''' 0 rather than no value.
        ''' </summary>
        Public Property BillNum() As Long
            Get
                Return objActivityNote2BillHistoryData.billNum
            End Get
            Set(ByVal value As Long)
                objActivityNote2BillHistoryData.billNum = value
            End Set
        End Property

        ''' <summary>
        ''' Each property reads or writes the live structure directly. During an edit the snapshot
        ''' keeps the old value until EndEdit discards it or CancelEdit restores it.
        ''' </summary>
        Public Property ChildID() As Nullable(Of Long)
            Get
                Return objActivityNote2BillHistoryData.childID
            End Get
            Set(ByVal value As Nullable(Of Long))
                objActivityNote2BillHistoryData.childID = value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return objActivityNote2BillHistoryData.lastName
            End Get
            Set(ByVal value As String)
                objActivityNote2BillHistoryData.lastName = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Return objActivityNote2BillHistoryData.firstName
            End Get
            Set(ByVal value As String)
                objActivityNote2BillHistoryData.firstName = value
            End Set
        End Property

        Public Property Ifspid() As Nullable(Of Long)
            Get
                Return objActivityNote2BillHistoryData.ifspid
            End Get
            Set(ByVal value As Nullable(Of Long))
                objActivityNote2BillHistoryData.ifspid = value
            End Set
        End Property

        Public Property ServiceID() As Nullable(Of Long)
            Get
                Return objActivityNote2BillHistoryData.serviceID
            End Get
            Set(ByVal value As Nullable(Of Long))
                objActivityNote2BillHistoryData.serviceID = value
            End Set
        End Property

        Public Property SvcName() As String
            Get
                Return objActivityNote2BillHistoryData.svcName
            End Get
            Set(ByVal value As String)
                objActivityNote2BillHistoryData.svcName = value
            End Set
        End Property

        Public Property ClinicianID() As Nullable(Of Long)
            Get
                Return objActivityNote2BillHistoryData.clinicianID
            End Get
            Set(ByVal value As Nullable(Of Long))
                objActivityNote2BillHistoryData.clinicianID = value
            End Set
        End Property

        Public Property Scid() As String
            Get
                Return objActivityNote2BillHistoryData.scid
            End Get
            Set(ByVal value As String)
                objActivityNote2BillHistoryData.scid = value
            End Set
        End Property

        Public Property SCName() As String
            Get
                Return objActivityNote2BillHistoryData.sCName
            End Get
            Set(ByVal value As String)
                objActivityNote2BillHistoryData.sCName = value
            End Set
        End Property

        Public Property DateSvc() As Nullable(Of Date)
            Get
                Return objActivityNote2BillHistoryData.dateSvc
            End Get
            Set(ByVal value As Nullable(Of Date))
                objActivityNote2BillHistoryData.dateSvc = value
            End Set
        End Property

        ''' <summary>
        ''' TotalMinutes and TotalUnits are stored independently; nothing here derives one from the
        ''' other.
        ''' </summary>
        Public Property TotalMinutes() As Nullable(Of Integer)
            Get
                Return objActivityNote2BillHistoryData.totalMinutes
            End Get
            Set(ByVal value As Nullable(Of Integer))
                objActivityNote2BillHistoryData.totalMinutes = value
            End Set
        End Property

        Public Property TotalUnits() As Nullable(Of Integer)
            Get
                Return objActivityNote2BillHistoryData.totalUnits
            End Get
            Set(ByVal value As Nullable(Of Integer))
                objActivityNote2BillHistoryData.totalUnits = value
            End Set
        End Property

        Public Property BillStatus() As Nullable(Of Integer)
            Get
                Return objActivityNote2BillHistoryData.billStatus
            End Get
            Set(ByVal value As Nullable(Of Integer))
                objActivityNote2BillHistoryData.billStatus = value
            End Set
        End Property

        Public Property DateBilled() As Nullable(Of Date)
            Get
                Return objActivityNote2BillHistoryData.dateBilled
            End Get
            Set(ByVal value As Nullable(Of Date))
                objActivityNote2BillHistoryData.dateBilled = value
            End Set
        End Property

        Public Property BillingID() As Nullable(Of Long)
            Get
                Return objActivityNote2BillHistoryData.billingID
            End Get
            Set(ByVal value As Nullable(Of Long))
                objActivityNote2BillHistoryData.billingID = value
            End Set
        End Property

        Public Property SessionID() As String
            Get
                Return objActivityNote2BillHistoryData.sessionID
            End Get
            Set(ByVal value As String)
                objActivityNote2BillHistoryData.sessionID = value
            End Set
        End Property

        Public Property DateCreated() As Nullable(Of Date)
            Get
                Return objActivityNote2BillHistoryData.dateCreated
            End Get
            Set(ByVal value As Nullable(Of Date))
                objActivityNote2BillHistoryData.dateCreated = value
            End Set
        End Property

        Public Property BillDesc() As String
            Get
                Return objActivityNote2BillHistoryData.billDesc
            End Get
            Set(ByVal value As String)
                objActivityNote2BillHistoryData.billDesc = value
            End Set
        End Property

        Public Property ErrorID() As Nullable(Of Integer)
            Get
                Return objActivityNote2BillHistoryData.errorID
            End Get
            Set(ByVal value As Nullable(Of Integer))
                objActivityNote2BillHistoryData.errorID = value
            End Set
        End Property

        Public Property ErrorDesc() As String
            Get
                Return objActivityNote2BillHistoryData.errorDesc
            End Get
            Set(ByVal value As String)
                objActivityNote2BillHistoryData.errorDesc = value
            End Set
        End Property

        Public Property Comment() As String
            Get
                Return objActivityNote2BillHistoryData.comment
            End Get
            Set(ByVal value As String)
                objActivityNote2BillHistoryData.comment = value
            End Set
        End Property

        ''' <summary>
        ''' Only the first call of an edit takes effect. A nested BeginEdit keeps the earlier
        ''' snapshot, so CancelEdit returns to the state before the first call.
        ''' </summary>
        Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
            If (Not (inTransaction)) Then
                ' Structure assignment copies all 22 fields. The strings are shared but immutable,
                ' so the copy cannot change through the live record.
                backupData = objActivityNote2BillHistoryData
                inTransaction = True
            End If
        End Sub

        ''' <summary>
        ''' Without an earlier BeginEdit this does nothing, so it cannot overwrite the record with a
        ''' default snapshot.
        ''' </summary>
        Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
            If (inTransaction) Then
                ' Example: BillNum is 7 at BeginEdit and is then set to 9. CancelEdit brings it
                ' back to 7, and every other field returns to its value at BeginEdit.
                objActivityNote2BillHistoryData = backupData
                inTransaction = False
            End If
        End Sub

        ''' <summary>
        ''' Keeps every change made since BeginEdit and leaves the object ready for a new BeginEdit.
        ''' </summary>
        Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
            If (inTransaction) Then
                ' For a structure, Nothing resets the snapshot to default field values. The
                ' snapshot is not read again until the next BeginEdit overwrites it.
                backupData = Nothing
                inTransaction = False
            End If
        End Sub

        ''' <summary>
        ''' The checks read the live record, so during an edit they see uncommitted values. Results
        ''' stay with the passed validator; this method returns nothing and changes no field. Only
        ''' BillNum goes through ValidateRequired, and the nullable numbers and dates are not passed
        ''' at all.
        ''' </summary>
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(Me.objActivityNote2BillHistoryData.billNum, "Bill Num")
            ' The limits are 50 for the names, SC ID and session ID, 100 for the service and SC
            ' names, and 150 for the descriptions and the comment. The second argument carries
            ' that limit.
            objFieldValidator.ValidateValueLength(Me.objActivityNote2BillHistoryData.lastName, 50, "Last Name")
            objFieldValidator.ValidateValueLength(Me.objActivityNote2BillHistoryData.firstName, 50, "First Name")
            objFieldValidator.ValidateValueLength(Me.objActivityNote2BillHistoryData.svcName, 100, "Svc Name")
            objFieldValidator.ValidateValueLength(Me.objActivityNote2BillHistoryData.scid, 50, "SC ID")
            objFieldValidator.ValidateValueLength(Me.objActivityNote2BillHistoryData.sCName, 100, "SC Name")
            objFieldValidator.ValidateValueLength(Me.objActivityNote2BillHistoryData.sessionID, 50, "Session ID")
            objFieldValidator.ValidateValueLength(Me.objActivityNote2BillHistoryData.billDesc, 150, "Bill Desc")
            objFieldValidator.ValidateValueLength(Me.objActivityNote2BillHistoryData.errorDesc, 150, "Error Desc")
            objFieldValidator.ValidateValueLength(Me.objActivityNote2BillHistoryData.comment, 150, "Comment")
        End Sub

        ''' <summary>
        ''' The field names match the public properties in lower camel case. Friend access lets
        ''' other code in the same assembly read and write them without going through the
        ''' properties.
        ''' </summary>
        Public Structure ActivityNote2BillHistoryData
            ''' <summary>
            ''' The only non-nullable field besides the strings, so it always holds a number.
            ''' </summary>
            Friend billNum As Long
            Friend childID As Nullable(Of Long)
            Friend lastName As String
            Friend firstName As String
            Friend ifspid As Nullable(Of Long)
            Friend serviceID As Nullable(Of Long)
            Friend svcName As String
            Friend clinicianID As Nullable(Of Long)
            Friend scid As String
            Friend sCName As String
            Friend dateSvc As Nullable(Of Date)
            Friend totalMinutes As Nullable(Of Integer)
            Friend totalUnits As Nullable(Of Integer)
            Friend billStatus As Nullable(Of Integer)
            Friend dateBilled As Nullable(Of Date)
            Friend billingID As Nullable(Of Long)
            Friend sessionID As String
            Friend dateCreated As Nullable(Of Date)
            Friend billDesc As String
            Friend errorID As Nullable(Of Integer)
            Friend errorDesc As String
            Friend comment As String
        End Structure

    End Class

End Namespace
