Option Strict Off
Option Explicit On

Namespace RhythmDBDataSetTableAdapters
    
    Partial Public Class CustomerTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal CustomerNo As Global.System.Nullable(Of Integer),  _
                    ByVal CustomerName As String,  _
                    ByVal CustomerKana As String,  _
                    ByVal Birthday As String,  _
                    ByVal Horoscope As Global.System.Nullable(Of Byte),  _
                    ByVal Sex As Global.System.Nullable(Of Byte),  _
                    ByVal BloodType As Global.System.Nullable(Of Byte),  _
                    ByVal ZipCode As String,  _
                    ByVal Address1 As String,  _
                    ByVal Address2 As String,  _
                    ByVal Address3 As String,  _
                    ByVal TelNo As String,  _
                    ByVal FaxNo As String,  _
                    ByVal KeitaiNo As String,  _
                    ByVal MailAddress1 As String,  _
                    ByVal MailSendDiv1 As Global.System.Nullable(Of Byte),  _
                    ByVal MailAddress2 As String,  _
                    ByVal MailSendDiv2 As Global.System.Nullable(Of Byte),  _
                    ByVal Occupation As Global.System.Nullable(Of Integer),  _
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
                    ByVal Enquete1 As Global.System.Nullable(Of Integer),  _
                    ByVal Enquete2 As Global.System.Nullable(Of Integer),  _
                    ByVal Enquete3 As Global.System.Nullable(Of Integer),  _
                    ByVal Enquete4 As Global.System.Nullable(Of Integer),  _
                    ByVal Enquete5 As Global.System.Nullable(Of Integer),  _
                    ByVal Media As Global.System.Nullable(Of Integer),  _
                    ByVal MediaDetail As String,  _
                    ByVal DMSendDiv As Global.System.Nullable(Of Byte),  _
                    ByVal PostcardSendDiv As Global.System.Nullable(Of Byte),  _
                    ByVal SendToDiv As Global.System.Nullable(Of Byte),  _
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
                    ByVal Condition As Global.System.Nullable(Of Integer)) As Integer
            If (CustomerNo.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(CustomerNo.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (CustomerName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(CustomerName,String)
            End If
            If (CustomerKana Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(CustomerKana,String)
            End If
            If (Birthday Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Birthday,String)
            End If
            If (Horoscope.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Horoscope.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Sex.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Sex.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (BloodType.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(BloodType.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (ZipCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(ZipCode,String)
            End If
            If (Address1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Address1,String)
            End If
            If (Address2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Address2,String)
            End If
            If (Address3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Address3,String)
            End If
            If (TelNo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(TelNo,String)
            End If
            If (FaxNo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(FaxNo,String)
            End If
            If (KeitaiNo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(KeitaiNo,String)
            End If
            If (MailAddress1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(MailAddress1,String)
            End If
            If (MailSendDiv1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(MailSendDiv1.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (MailAddress2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(MailAddress2,String)
            End If
            If (MailSendDiv2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(MailSendDiv2.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Occupation.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Occupation.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (OfficeName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(OfficeName,String)
            End If
            If (OfficeZipCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(OfficeZipCode,String)
            End If
            If (OfficeAddress1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(OfficeAddress1,String)
            End If
            If (OfficeAddress2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(OfficeAddress2,String)
            End If
            If (OfficeAddress3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(OfficeAddress3,String)
            End If
            If (OfficeSection Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(OfficeSection,String)
            End If
            If (OfficePost Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(OfficePost,String)
            End If
            If (OfficeTelNo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(OfficeTelNo,String)
            End If
            If (OfficeFaxNo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(OfficeFaxNo,String)
            End If
            If (OfficeURL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(OfficeURL,String)
            End If
            If (Remarks Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Remarks,String)
            End If
            If (Enquete1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Enquete1.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Enquete2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Enquete2.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Enquete3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Enquete3.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Enquete4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Enquete4.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Enquete5.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(Enquete5.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Media.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(Media.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (MediaDetail Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(MediaDetail,String)
            End If
            If (DMSendDiv.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(DMSendDiv.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (PostcardSendDiv.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(PostcardSendDiv.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (SendToDiv.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(SendToDiv.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (MemorialDay1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(MemorialDay1,String)
            End If
            If (MemorialDay2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(MemorialDay2,String)
            End If
            If (MemorialDay3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(MemorialDay3,String)
            End If
            If (MemorialDay4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(MemorialDay4,String)
            End If
            If (MemorialDay5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(MemorialDay5,String)
            End If
            If (MemorialDayName1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(MemorialDayName1,String)
            End If
            If (MemorialDayName2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(MemorialDayName2,String)
            End If
            If (MemorialDayName3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(MemorialDayName3,String)
            End If
            If (MemorialDayName4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(MemorialDayName4,String)
            End If
            If (MemorialDayName5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(MemorialDayName5,String)
            End If
            If (PictureFileName1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(PictureFileName1,String)
            End If
            If (PictureFileName2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(PictureFileName2,String)
            End If
            If (PictureComment1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(PictureComment1,String)
            End If
            If (PictureComment2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(PictureComment2,String)
            End If
            If (Condition.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(Condition.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
