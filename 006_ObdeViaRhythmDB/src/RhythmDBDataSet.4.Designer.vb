Partial Public Class RhythmDBDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CustomerRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DMSendDiv() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.DMSendDivColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'DMSendDiv' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.DMSendDivColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PostcardSendDiv() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.PostcardSendDivColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'PostcardSendDiv' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.PostcardSendDivColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SendToDiv() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.SendToDivColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'SendToDiv' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.SendToDivColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemorialDay1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MemorialDay1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MemorialDay1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MemorialDay1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemorialDay2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MemorialDay2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MemorialDay2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MemorialDay2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemorialDay3() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MemorialDay3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MemorialDay3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MemorialDay3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemorialDay4() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MemorialDay4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MemorialDay4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MemorialDay4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemorialDay5() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MemorialDay5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MemorialDay5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MemorialDay5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemorialDayName1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MemorialDayName1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MemorialDayName1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MemorialDayName1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemorialDayName2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MemorialDayName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MemorialDayName2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MemorialDayName2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemorialDayName3() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MemorialDayName3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MemorialDayName3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MemorialDayName3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemorialDayName4() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MemorialDayName4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MemorialDayName4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MemorialDayName4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemorialDayName5() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.MemorialDayName5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'MemorialDayName5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.MemorialDayName5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PictureFileName1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.PictureFileName1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'PictureFileName1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.PictureFileName1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PictureFileName2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.PictureFileName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'PictureFileName2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.PictureFileName2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PictureComment1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.PictureComment1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'PictureComment1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.PictureComment1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PictureComment2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.PictureComment2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'PictureComment2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.PictureComment2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Condition() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.ConditionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Condition' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.ConditionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerNoNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.CustomerNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerNoNull()
            Me(Me.tableCustomer.CustomerNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.CustomerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerNameNull()
            Me(Me.tableCustomer.CustomerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerKanaNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.CustomerKanaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerKanaNull()
            Me(Me.tableCustomer.CustomerKanaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBirthdayNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.BirthdayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBirthdayNull()
            Me(Me.tableCustomer.BirthdayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHoroscopeNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.HoroscopeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHoroscopeNull()
            Me(Me.tableCustomer.HoroscopeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSexNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.SexColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSexNull()
            Me(Me.tableCustomer.SexColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBloodTypeNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.BloodTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBloodTypeNull()
            Me(Me.tableCustomer.BloodTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZipCodeNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.ZipCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZipCodeNull()
            Me(Me.tableCustomer.ZipCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Address1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress1Null()
            Me(Me.tableCustomer.Address1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Address2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress2Null()
            Me(Me.tableCustomer.Address2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress3Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Address3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress3Null()
            Me(Me.tableCustomer.Address3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTelNoNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.TelNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTelNoNull()
            Me(Me.tableCustomer.TelNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFaxNoNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.FaxNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFaxNoNull()
            Me(Me.tableCustomer.FaxNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKeitaiNoNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.KeitaiNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKeitaiNoNull()
            Me(Me.tableCustomer.KeitaiNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMailAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.MailAddress1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMailAddress1Null()
            Me(Me.tableCustomer.MailAddress1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMailSendDiv1Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.MailSendDiv1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMailSendDiv1Null()
            Me(Me.tableCustomer.MailSendDiv1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMailAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.MailAddress2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMailAddress2Null()
            Me(Me.tableCustomer.MailAddress2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMailSendDiv2Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.MailSendDiv2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMailSendDiv2Null()
            Me(Me.tableCustomer.MailSendDiv2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOccupationNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.OccupationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOccupationNull()
            Me(Me.tableCustomer.OccupationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfficeNameNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.OfficeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfficeNameNull()
            Me(Me.tableCustomer.OfficeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfficeZipCodeNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.OfficeZipCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfficeZipCodeNull()
            Me(Me.tableCustomer.OfficeZipCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfficeAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.OfficeAddress1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfficeAddress1Null()
            Me(Me.tableCustomer.OfficeAddress1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfficeAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.OfficeAddress2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfficeAddress2Null()
            Me(Me.tableCustomer.OfficeAddress2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfficeAddress3Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.OfficeAddress3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfficeAddress3Null()
            Me(Me.tableCustomer.OfficeAddress3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfficeSectionNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.OfficeSectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfficeSectionNull()
            Me(Me.tableCustomer.OfficeSectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfficePostNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.OfficePostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfficePostNull()
            Me(Me.tableCustomer.OfficePostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfficeTelNoNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.OfficeTelNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfficeTelNoNull()
            Me(Me.tableCustomer.OfficeTelNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfficeFaxNoNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.OfficeFaxNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfficeFaxNoNull()
            Me(Me.tableCustomer.OfficeFaxNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfficeURLNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.OfficeURLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfficeURLNull()
            Me(Me.tableCustomer.OfficeURLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarksNull()
            Me(Me.tableCustomer.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnquete1Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Enquete1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnquete1Null()
            Me(Me.tableCustomer.Enquete1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnquete2Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Enquete2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnquete2Null()
            Me(Me.tableCustomer.Enquete2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnquete3Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Enquete3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnquete3Null()
            Me(Me.tableCustomer.Enquete3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnquete4Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Enquete4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnquete4Null()
            Me(Me.tableCustomer.Enquete4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnquete5Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Enquete5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnquete5Null()
            Me(Me.tableCustomer.Enquete5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMediaNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.MediaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMediaNull()
            Me(Me.tableCustomer.MediaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMediaDetailNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.MediaDetailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMediaDetailNull()
            Me(Me.tableCustomer.MediaDetailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDMSendDivNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.DMSendDivColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDMSendDivNull()
            Me(Me.tableCustomer.DMSendDivColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPostcardSendDivNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.PostcardSendDivColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPostcardSendDivNull()
            Me(Me.tableCustomer.PostcardSendDivColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSendToDivNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.SendToDivColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSendToDivNull()
            Me(Me.tableCustomer.SendToDivColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemorialDay1Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.MemorialDay1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemorialDay1Null()
            Me(Me.tableCustomer.MemorialDay1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemorialDay2Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.MemorialDay2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemorialDay2Null()
            Me(Me.tableCustomer.MemorialDay2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemorialDay3Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.MemorialDay3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemorialDay3Null()
            Me(Me.tableCustomer.MemorialDay3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemorialDay4Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.MemorialDay4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemorialDay4Null()
            Me(Me.tableCustomer.MemorialDay4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemorialDay5Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.MemorialDay5Column)
        End Function
        
    End Class
    
End Class
