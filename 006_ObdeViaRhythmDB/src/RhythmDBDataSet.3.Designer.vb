Option Strict Off
Option Explicit On

Partial Public Class RhythmDBDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ZipCodeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As RhythmDBDataSet = New RhythmDBDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ZipCodeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ControlRow
        Inherits Global.System.Data.DataRow
        
        Private tableControl As ControlDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableControl = CType(Me.Table,ControlDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property keyword() As String
            Get
                Return CType(Me(Me.tableControl.keywordColumn),String)
            End Get
            Set
                Me(Me.tableControl.keywordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property value() As String
            Get
                Try 
                    Return CType(Me(Me.tableControl.valueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Control' にある列 'value' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableControl.valueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalueNull() As Boolean
            Return Me.IsNull(Me.tableControl.valueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalueNull()
            Me(Me.tableControl.valueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CustomerRow
        Inherits Global.System.Data.DataRow
        
        Private tableCustomer As CustomerDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustomer = CType(Me.Table,CustomerDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerID() As Integer
            Get
                Return CType(Me(Me.tableCustomer.CustomerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCustomer.CustomerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.CustomerNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'CustomerNo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.CustomerNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.CustomerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'CustomerName' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerKana() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.CustomerKanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'CustomerKana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.CustomerKanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Birthday() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.BirthdayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Birthday' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.BirthdayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Horoscope() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.HoroscopeColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Horoscope' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.HoroscopeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sex() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.SexColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Sex' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.SexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BloodType() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.BloodTypeColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'BloodType' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.BloodTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZipCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.ZipCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'ZipCode' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.ZipCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Address1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Address2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Address2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address3() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Address3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Address3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Address3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TelNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.TelNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'TelNo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.TelNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FaxNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.FaxNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'FaxNo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.FaxNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KeitaiNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.KeitaiNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'KeitaiNo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.KeitaiNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MailAddress1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MailAddress1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MailAddress1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MailAddress1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MailSendDiv1() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MailSendDiv1Column),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MailSendDiv1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MailSendDiv1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MailAddress2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MailAddress2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MailAddress2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MailAddress2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MailSendDiv2() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MailSendDiv2Column),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MailSendDiv2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MailSendDiv2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Occupation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OccupationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Occupation' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OccupationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfficeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OfficeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'OfficeName' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OfficeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfficeZipCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OfficeZipCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'OfficeZipCode' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OfficeZipCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfficeAddress1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OfficeAddress1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'OfficeAddress1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OfficeAddress1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfficeAddress2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OfficeAddress2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'OfficeAddress2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OfficeAddress2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfficeAddress3() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OfficeAddress3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'OfficeAddress3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OfficeAddress3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfficeSection() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OfficeSectionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'OfficeSection' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OfficeSectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfficePost() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OfficePostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'OfficePost' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OfficePostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfficeTelNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OfficeTelNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'OfficeTelNo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OfficeTelNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfficeFaxNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OfficeFaxNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'OfficeFaxNo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OfficeFaxNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfficeURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.OfficeURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'OfficeURL' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.OfficeURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Remarks' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Enquete1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Enquete1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Enquete1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Enquete1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Enquete2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Enquete2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Enquete2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Enquete2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Enquete3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Enquete3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Enquete3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Enquete3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Enquete4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Enquete4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Enquete4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Enquete4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Enquete5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Enquete5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Enquete5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Enquete5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Media() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MediaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Media' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MediaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MediaDetail() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MediaDetailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MediaDetail' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MediaDetailColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
