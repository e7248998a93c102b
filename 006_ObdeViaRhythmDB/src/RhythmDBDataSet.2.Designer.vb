Partial Public Class RhythmDBDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CustomerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCustomerID As Global.System.Data.DataColumn
        
        Private columnCustomerNo As Global.System.Data.DataColumn
        
        Private columnCustomerName As Global.System.Data.DataColumn
        
        Private columnCustomerKana As Global.System.Data.DataColumn
        
        Private columnBirthday As Global.System.Data.DataColumn
        
        Private columnHoroscope As Global.System.Data.DataColumn
        
        Private columnSex As Global.System.Data.DataColumn
        
        Private columnBloodType As Global.System.Data.DataColumn
        
        Private columnZipCode As Global.System.Data.DataColumn
        
        Private columnAddress1 As Global.System.Data.DataColumn
        
        Private columnAddress2 As Global.System.Data.DataColumn
        
        Private columnAddress3 As Global.System.Data.DataColumn
        
        Private columnTelNo As Global.System.Data.DataColumn
        
        Private columnFaxNo As Global.System.Data.DataColumn
        
        Private columnKeitaiNo As Global.System.Data.DataColumn
        
        Private columnMailAddress1 As Global.System.Data.DataColumn
        
        Private columnMailSendDiv1 As Global.System.Data.DataColumn
        
        Private columnMailAddress2 As Global.System.Data.DataColumn
        
        Private columnMailSendDiv2 As Global.System.Data.DataColumn
        
        Private columnOccupation As Global.System.Data.DataColumn
        
        Private columnOfficeName As Global.System.Data.DataColumn
        
        Private columnOfficeZipCode As Global.System.Data.DataColumn
        
        Private columnOfficeAddress1 As Global.System.Data.DataColumn
        
        Private columnOfficeAddress2 As Global.System.Data.DataColumn
        
        Private columnOfficeAddress3 As Global.System.Data.DataColumn
        
        Private columnOfficeSection As Global.System.Data.DataColumn
        
        Private columnOfficePost As Global.System.Data.DataColumn
        
        Private columnOfficeTelNo As Global.System.Data.DataColumn
        
        Private columnOfficeFaxNo As Global.System.Data.DataColumn
        
        Private columnOfficeURL As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnEnquete1 As Global.System.Data.DataColumn
        
        Private columnEnquete2 As Global.System.Data.DataColumn
        
        Private columnEnquete3 As Global.System.Data.DataColumn
        
        Private columnEnquete4 As Global.System.Data.DataColumn
        
        Private columnEnquete5 As Global.System.Data.DataColumn
        
        Private columnMedia As Global.System.Data.DataColumn
        
        Private columnMediaDetail As Global.System.Data.DataColumn
        
        Private columnDMSendDiv As Global.System.Data.DataColumn
        
        Private columnPostcardSendDiv As Global.System.Data.DataColumn
        
        Private columnSendToDiv As Global.System.Data.DataColumn
        
        Private columnMemorialDay1 As Global.System.Data.DataColumn
        
        Private columnMemorialDay2 As Global.System.Data.DataColumn
        
        Private columnMemorialDay3 As Global.System.Data.DataColumn
        
        Private columnMemorialDay4 As Global.System.Data.DataColumn
        
        Private columnMemorialDay5 As Global.System.Data.DataColumn
        
        Private columnMemorialDayName1 As Global.System.Data.DataColumn
        
        Private columnMemorialDayName2 As Global.System.Data.DataColumn
        
        Private columnMemorialDayName3 As Global.System.Data.DataColumn
        
        Private columnMemorialDayName4 As Global.System.Data.DataColumn
        
        Private columnMemorialDayName5 As Global.System.Data.DataColumn
        
        Private columnPictureFileName1 As Global.System.Data.DataColumn
        
        Private columnPictureFileName2 As Global.System.Data.DataColumn
        
        Private columnPictureComment1 As Global.System.Data.DataColumn
        
        Private columnPictureComment2 As Global.System.Data.DataColumn
        
        Private columnCondition As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Customer"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerKanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerKana
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BirthdayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthday
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HoroscopeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoroscope
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BloodTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBloodType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZipCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZipCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TelNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTelNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaxNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFaxNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KeitaiNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeitaiNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailSendDiv1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailSendDiv1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailSendDiv2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailSendDiv2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OccupationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOccupation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfficeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfficeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfficeZipCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfficeZipCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfficeAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfficeAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfficeAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfficeAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfficeAddress3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfficeAddress3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfficeSectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfficeSection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfficePostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfficePost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfficeTelNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfficeTelNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfficeFaxNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfficeFaxNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfficeURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfficeURL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Enquete1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnquete1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Enquete2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnquete2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Enquete3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnquete3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Enquete4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnquete4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Enquete5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnquete5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MediaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MediaDetailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMediaDetail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DMSendDivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDMSendDiv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PostcardSendDivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostcardSendDiv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SendToDivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSendToDiv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemorialDay1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemorialDay1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemorialDay2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemorialDay2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemorialDay3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemorialDay3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemorialDay4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemorialDay4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemorialDay5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemorialDay5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemorialDayName1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemorialDayName1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemorialDayName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemorialDayName2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemorialDayName3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemorialDayName3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemorialDayName4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemorialDayName4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemorialDayName5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemorialDayName5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PictureFileName1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPictureFileName1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PictureFileName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPictureFileName2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PictureComment1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPictureComment1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PictureComment2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPictureComment2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ConditionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCondition
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CustomerRow
            Get
                Return CType(Me.Rows(index),CustomerRow)
            End Get
        End Property
        
        Public Event CustomerRowChanging As CustomerRowChangeEventHandler
        
        Public Event CustomerRowChanged As CustomerRowChangeEventHandler
        
        Public Event CustomerRowDeleting As CustomerRowChangeEventHandler
        
        Public Event CustomerRowDeleted As CustomerRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCustomerRow(ByVal row As CustomerRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCustomerRow( _
                    ByVal CustomerNo As Integer,  _
                    ByVal CustomerName As String,  _
                    ByVal CustomerKana As String,  _
                    ByVal Birthday As String,  _
                    ByVal Horoscope As Byte,  _
                    ByVal Sex As Byte,  _
                    ByVal BloodType As Byte,  _
                    ByVal ZipCode As String,  _
                    ByVal Address1 As String,  _
                    ByVal Address2 As String,  _
                    ByVal Address3 As String,  _
                    ByVal TelNo As String,  _
                    ByVal FaxNo As String,  _
                    ByVal KeitaiNo As String,  _
                    ByVal MailAddress1 As String,  _
                    ByVal MailSendDiv1 As Byte,  _
                    ByVal MailAddress2 As String,  _
                    ByVal MailSendDiv2 As Byte,  _
                    ByVal Occupation As Integer,  _
                    ByVal OfficeName As String,  _
                    ByVal OfficeZipCode As String,  _
                    ByVal OfficeAddress1 As String,  _
                    ByVal OfficeAddress2 As String,  _
                    ByVal OfficeAddress3 As String,  _
                    ByVal OfficeSection As String,  _
                    ByVal OfficePost As String,  _
                    ByVal OfficeTelNo As String,  _
                    ByVal OfficeFaxNo As String,  _
                    ByVal OfficeURL As String,  _
                    ByVal Remarks As String,  _
                    ByVal Enquete1 As Integer,  _
                    ByVal Enquete2 As Integer,  _
                    ByVal Enquete3 As Integer,  _
                    ByVal Enquete4 As Integer,  _
                    ByVal Enquete5 As Integer,  _
                    ByVal Media As Integer,  _
                    ByVal MediaDetail As String,  _
                    ByVal DMSendDiv As Byte,  _
                    ByVal PostcardSendDiv As Byte,  _
                    ByVal SendToDiv As Byte,  _
                    ByVal MemorialDay1 As String,  _
                    ByVal MemorialDay2 As String,  _
                    ByVal MemorialDay3 As String,  _
                    ByVal MemorialDay4 As String,  _
                    ByVal MemorialDay5 As String,  _
                    ByVal MemorialDayName1 As String,  _
                    ByVal MemorialDayName2 As String,  _
                    ByVal MemorialDayName3 As String,  _
                    ByVal MemorialDayName4 As String,  _
                    ByVal MemorialDayName5 As String,  _
                    ByVal PictureFileName1 As String,  _
                    ByVal PictureFileName2 As String,  _
                    ByVal PictureComment1 As String,  _
                    ByVal PictureComment2 As String,  _
                    ByVal Condition As Integer) As CustomerRow
            Dim rowCustomerRow As CustomerRow = CType(Me.NewRow,CustomerRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, CustomerNo, CustomerName, CustomerKana, Birthday, Horoscope, Sex, BloodType, ZipCode, Address1, Address2, Address3, TelNo, FaxNo, KeitaiNo, MailAddress1, MailSendDiv1, MailAddress2, MailSendDiv2, Occupation, OfficeName, OfficeZipCode, OfficeAddress1, OfficeAddress2, OfficeAddress3, OfficeSection, OfficePost, OfficeTelNo, OfficeFaxNo, OfficeURL, Remarks, Enquete1, Enquete2, Enquete3, Enquete4, Enquete5, Media, MediaDetail, DMSendDiv, PostcardSendDiv, SendToDiv, MemorialDay1, MemorialDay2, MemorialDay3, MemorialDay4, MemorialDay5, MemorialDayName1, MemorialDayName2, MemorialDayName3, MemorialDayName4, MemorialDayName5, PictureFileName1, PictureFileName2, PictureComment1, PictureComment2, Condition}
            rowCustomerRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCustomerRow)
            Return rowCustomerRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByCustomerID(ByVal CustomerID As Integer) As CustomerRow
            Return CType(Me.Rows.Find(New Object() {CustomerID}),CustomerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CustomerDataTable = CType(MyBase.Clone,CustomerDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CustomerDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCustomerID = MyBase.Columns("CustomerID")
            Me.columnCustomerNo = MyBase.Columns("CustomerNo")
            Me.columnCustomerName = MyBase.Columns("CustomerName")
            Me.columnCustomerKana = MyBase.Columns("CustomerKana")
            Me.columnBirthday = MyBase.Columns("Birthday")
            Me.columnHoroscope = MyBase.Columns("Horoscope")
            Me.columnSex = MyBase.Columns("Sex")
            Me.columnBloodType = MyBase.Columns("BloodType")
            Me.columnZipCode = MyBase.Columns("ZipCode")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnAddress3 = MyBase.Columns("Address3")
            Me.columnTelNo = MyBase.Columns("TelNo")
            Me.columnFaxNo = MyBase.Columns("FaxNo")
            Me.columnKeitaiNo = MyBase.Columns("KeitaiNo")
            Me.columnMailAddress1 = MyBase.Columns("MailAddress1")
            Me.columnMailSendDiv1 = MyBase.Columns("MailSendDiv1")
            Me.columnMailAddress2 = MyBase.Columns("MailAddress2")
            Me.columnMailSendDiv2 = MyBase.Columns("MailSendDiv2")
            Me.columnOccupation = MyBase.Columns("Occupation")
            Me.columnOfficeName = MyBase.Columns("OfficeName")
            Me.columnOfficeZipCode = MyBase.Columns("OfficeZipCode")
            Me.columnOfficeAddress1 = MyBase.Columns("OfficeAddress1")
            Me.columnOfficeAddress2 = MyBase.Columns("OfficeAddress2")
            Me.columnOfficeAddress3 = MyBase.Columns("OfficeAddress3")
            Me.columnOfficeSection = MyBase.Columns("OfficeSection")
            Me.columnOfficePost = MyBase.Columns("OfficePost")
            Me.columnOfficeTelNo = MyBase.Columns("OfficeTelNo")
            Me.columnOfficeFaxNo = MyBase.Columns("OfficeFaxNo")
            Me.columnOfficeURL = MyBase.Columns("OfficeURL")
            Me.columnRemarks = MyBase.Columns("Remarks")
            Me.columnEnquete1 = MyBase.Columns("Enquete1")
            Me.columnEnquete2 = MyBase.Columns("Enquete2")
            Me.columnEnquete3 = MyBase.Columns("Enquete3")
            Me.columnEnquete4 = MyBase.Columns("Enquete4")
            Me.columnEnquete5 = MyBase.Columns("Enquete5")
            Me.columnMedia = MyBase.Columns("Media")
            Me.columnMediaDetail = MyBase.Columns("MediaDetail")
            Me.columnDMSendDiv = MyBase.Columns("DMSendDiv")
            Me.columnPostcardSendDiv = MyBase.Columns("PostcardSendDiv")
            Me.columnSendToDiv = MyBase.Columns("SendToDiv")
            Me.columnMemorialDay1 = MyBase.Columns("MemorialDay1")
            Me.columnMemorialDay2 = MyBase.Columns("MemorialDay2")
            Me.columnMemorialDay3 = MyBase.Columns("MemorialDay3")
            Me.columnMemorialDay4 = MyBase.Columns("MemorialDay4")
            Me.columnMemorialDay5 = MyBase.Columns("MemorialDay5")
            Me.columnMemorialDayName1 = MyBase.Columns("MemorialDayName1")
            Me.columnMemorialDayName2 = MyBase.Columns("MemorialDayName2")
            Me.columnMemorialDayName3 = MyBase.Columns("MemorialDayName3")
            Me.columnMemorialDayName4 = MyBase.Columns("MemorialDayName4")
            Me.columnMemorialDayName5 = MyBase.Columns("MemorialDayName5")
            Me.columnPictureFileName1 = MyBase.Columns("PictureFileName1")
            Me.columnPictureFileName2 = MyBase.Columns("PictureFileName2")
            Me.columnPictureComment1 = MyBase.Columns("PictureComment1")
            Me.columnPictureComment2 = MyBase.Columns("PictureComment2")
            Me.columnCondition = MyBase.Columns("Condition")
        End Sub
        
    End Class
    
End Class
