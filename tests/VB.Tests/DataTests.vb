Imports System.Data.Common
Imports System.IO
Imports ObdeVia.RhythmDB
Imports ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters
Imports Xunit

''' <summary>
''' The program's DataSet and TableAdapters over a copy of the shipped RhythmSales file, in a data
''' folder under a SystemDrive of the test's own. The program's own System.Data.OleDb stand-in is
''' reached through the System.Data.Common base types, since the framework's OleDb names clash here.
''' </summary>
Public Class DataTests
    Private ReadOnly m_strFile As String

    Public Sub New()
        Dim drive As String = Path.Combine(Path.GetTempPath(), "DataTests", Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("SystemDrive", drive)
        m_strFile = Path.Combine(drive, "ObdeVia", "RhythmSales", "RhythmSales")
        Directory.CreateDirectory(Path.GetDirectoryName(m_strFile))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RhythmSales"), m_strFile)
    End Sub

    <Fact>
    Public Sub ControlKeywordRoundTrip()
        Dim adp As New ControlTableAdapter
        Dim dt As New RhythmDBDataSet.ControlDataTable
        adp.FillByKeyword(dt, "OwnerName")
        Assert.Equal(DBNull.Value, dt.Rows(0)("value"))

        Assert.Equal(1, adp.UpdateQuery("山田 花子", "OwnerName"))
        adp.FillByKeyword(dt, "OwnerName")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("山田 花子", dt.Rows(0)("value"))

        adp.UpdateQuery(Nothing, "OwnerName")
        Assert.Equal(DBNull.Value, adp.GetDataByKeyword("OwnerName").Rows(0)("value"))
    End Sub

    ''' <summary>
    ''' The RowUpdated handler of the customer save (frmMain.7.vb) reads the new key with
    ''' SELECT @@IDENTITY on the adapter's open connection.
    ''' </summary>
    <Fact>
    Public Sub NewCustomersGetTheirIdFromIdentityOnRowUpdated()
        Dim adp As New CustomerTableAdapter
        AddHandler adp.Adapter.RowUpdated, Sub(sender, e)
                                                If e.StatementType = StatementType.Insert Then
                                                    Dim cm As DbCommand = CType(sender, DbDataAdapter).UpdateCommand.Connection.CreateCommand()
                                                    cm.CommandText = "SELECT @@IDENTITY"
                                                    e.Row("CustomerID") = CInt(cm.ExecuteScalar())
                                                    e.Status = UpdateStatus.SkipCurrentRow
                                                End If
                                            End Sub
        Dim dt As New RhythmDBDataSet.CustomerDataTable
        For Each name As String In {"ｱｵｷ", "ｲﾉｳｴ"}
            Dim row As RhythmDBDataSet.CustomerRow = CType(dt.NewRow, RhythmDBDataSet.CustomerRow)
            row.CustomerName = name
            row.CustomerKana = name
            dt.Rows.Add(row)
        Next
        adp.Update(dt)

        Assert.Equal({1, 2}, {dt(0).CustomerID, dt(1).CustomerID})
        adp.FillByID(dt, 2)
        Assert.Equal("ｲﾉｳｴ", dt(0).CustomerName)

        adp.FillByKana(dt, "ｱ%")
        Assert.Equal(1, dt.Count)
        Assert.Equal(1, dt(0).CustomerID)
    End Sub

    <Fact>
    Public Sub NotesAndNameListsAreSavedAndReadBackInOrder()
        Dim adpNote As New CustomerNoteTableAdapter
        Dim notes As New RhythmDBDataSet.CustomerNoteDataTable
        For lineNo As Integer = 2 To 1 Step -1
            Dim row As DataRow = notes.NewRow()
            row("CustomerID") = 7
            row("LineNo") = lineNo
            row("NoteTitle") = "メモ" & lineNo
            notes.Rows.Add(row)
        Next
        adpNote.Update(notes)
        adpNote.FillByCustomerID(notes, 7)
        Assert.Equal({"メモ1", "メモ2"}, {notes.Rows(0)("NoteTitle"), notes.Rows(1)("NoteTitle")})

        Dim adpName As New NameSettingTableAdapter
        Dim names As New RhythmDBDataSet.NameSettingDataTable
        For Each id As Integer In {3, 1, 2}
            Dim row As DataRow = names.NewRow()
            row("NameDiv") = 20
            row("NameID") = id
            row("NameStr") = "質問" & id
            names.Rows.Add(row)
        Next
        adpName.Update(names)
        adpName.FillByNameDiv(names, 20)
        Assert.Equal({"質問1", "質問2", "質問3"}, (From r As DataRow In names.Rows Select CStr(r("NameStr"))).ToArray())
        names.Rows(1).Delete()
        adpName.Update(names)
        adpName.FillByNameDiv(names, 20)
        Assert.Equal(2, names.Rows.Count)
    End Sub

    ''' <summary>
    ''' The postal-code master update (frmMain.11.vb): DELETE * and positional inserts in a
    ''' transaction, then a lookup by FillByZipCode.
    ''' </summary>
    <Fact>
    Public Sub ZipCodesReplacedInATransactionAreFoundByCode()
        Dim cn As DbConnection = New CustomerTableAdapter().Connection
        cn.Open()
        Dim tr As DbTransaction = cn.BeginTransaction()
        Dim cmd As DbCommand = cn.CreateCommand()
        cmd.Transaction = tr
        cmd.CommandText = "DELETE * FROM ZipCode"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "INSERT INTO ZipCode (ZipCode , PrefName , CityName , TownName ) VALUES (?,?,?,?) "
        For Each value As String In {"1000001", "東京都", "千代田区", "千代田"}
            AddParameter(cmd, value)
        Next
        cmd.ExecuteNonQuery()
        tr.Commit()
        cn.Close()

        Dim dt As New RhythmDBDataSet.ZipCodeDataTable
        Call New ZipCodeTableAdapter().FillByZipCode(dt, "1000001")
        Assert.Equal("千代田区", dt.Rows(0)("CityName"))
    End Sub

    ''' <summary>
    ''' The extraction query's Jet forms: a PARAMETERS clause bound in declaration order (names
    ''' sharing a prefix), Mid, Int and Format(Date(),'yyyymmdd'), text parameters as text.
    ''' </summary>
    <Fact>
    Public Sub ExtractionSqlWithParametersClauseSelectsTheRightRows()
        Dim cn As DbConnection = New CustomerTableAdapter().Connection
        cn.Open()
        Dim insert As DbCommand = cn.CreateCommand()
        insert.CommandText = "INSERT INTO Customer (CustomerName, Birthday, Address1) VALUES (?, ?, ?)"
        For Each c As String() In {({"A", "19800402", "東京都"}), ({"B", "20000101", "大阪府"}), ({"C", "19800515", "京都府"})}
            insert.Parameters.Clear()
            For Each v As String In c
                AddParameter(insert, v)
            Next
            insert.ExecuteNonQuery()
        Next
        Dim cmd As DbCommand = cn.CreateCommand()
        cmd.CommandText = ("PARAMETERS " & vbCrLf & " pCondPref1 WChar , " & vbCrLf & " pCondPref10 WChar , pCondBirthMonthFrom Char , pCondBirthMonthTo Char ;" & vbCrLf & _
            "SELECT CustomerName, INT((INT(Format(DATE(),'yyyymmdd')) - INT(Customer.Birthday) )/ 10000) AS 年齢 FROM(Customer) " & _
            "WHERE (Address1 = pCondPref1 OR Address1 = pCondPref10) AND Mid(Birthday, 5, 2) >= pCondBirthMonthFrom AND Mid(Birthday,5,2) <= pCondBirthMonthTo ORDER BY CustomerName")
        For Each v As String In {"東京都", "京都府", "04", "04"}
            AddParameter(cmd, v)
        Next
        Dim ds As New DataTable
        ds.Load(cmd.ExecuteReader())
        cn.Close()

        Assert.Equal(1, ds.Rows.Count)
        Assert.Equal("A", ds.Rows(0)("CustomerName"))
        Dim age As Integer = Today.Year - 1980 - If(Today < New Date(Today.Year, 4, 2), 1, 0)
        Assert.Equal(age, CInt(ds.Rows(0)("年齢")))
    End Sub

    ''' <summary>
    ''' Compaction as the main window does it (frmMain.7.vb DoCompactDB), then the data is read.
    ''' </summary>
    <Fact>
    Public Sub CompactionLeavesTheDataReadable()
        Call New ControlTableAdapter().UpdateQuery("20250101", "OwnerBirthday")
        Dim conn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
        Dim engine As New JRO.JetEngineClass
        engine.CompactDatabase(conn & m_strFile & ";", conn & m_strFile & ".tmp;")
        File.Copy(m_strFile & ".tmp", m_strFile, True)
        File.Delete(m_strFile & ".tmp")

        Assert.Equal("20250101", New ControlTableAdapter().GetDataByKeyword("OwnerBirthday").Rows(0)("value"))
    End Sub

    Private Shared Sub AddParameter(ByVal cmd As DbCommand, ByVal value As String)
        Dim p As DbParameter = cmd.CreateParameter()
        p.Value = value
        cmd.Parameters.Add(p)
    End Sub

    <Fact>
    Public Sub AMissingDatabaseFailsToOpenAndIsNotCreated()
        File.Delete(m_strFile)
        Assert.ThrowsAny(Of Exception)(Sub() Call New ControlTableAdapter().GetDataByKeyword("OwnerName"))
        Assert.False(File.Exists(m_strFile))
    End Sub
End Class
