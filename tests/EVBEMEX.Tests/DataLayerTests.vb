Option Strict Off
Option Explicit On

Imports System.IO
Imports EVBEMEX

''' <summary>
''' The data layer through the program's own statements: the DAO stand-in over the data files the
''' build makes from src/data/*.sql, and the FlexBag lists.
''' </summary>
Public Class DataLayerTests
    Implements IDisposable

    ''' <summary>
    ''' Temporary folder holding this test instance's three data files; xUnit builds a new instance
    ''' for each test, so every test starts from freshly made files, and Dispose removes them
    ''' afterwards.
    ''' </summary>
    Private ReadOnly sDir As String

    Public Sub New()
        ' The data files are made here from the same SQL text the build uses.
        Dim sRoot As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test binaries' folder one parent at a time until an ancestor
        ' containing src/data is found; TrimEnd drops a trailing separator so GetDirectoryName
        ' returns the parent rather than the same folder.
        Do Until Directory.Exists(Path.Combine(sRoot, "src", "data"))
            sRoot = Path.GetDirectoryName(sRoot.TrimEnd("/"c, "\"c))
        Loop
        ' A GUID in "N" format (32 hex digits, no dashes) makes the folder name unique, so
        ' repeated or parallel runs never share files.
        sDir = Path.Combine(Path.GetTempPath(), "evbemex-data-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        ' Each .dat file is built by piping the .sql file of the same base name (default.dat from
        ' default.sql, and so on) into the sqlite3 command-line tool, which must be found on the
        ' PATH and creates the database at the path given as its argument.
        For Each sName As String In New String() {"default.dat", "career.dat", "user.dat"}
            Dim p As New Process
            p.StartInfo.FileName = "sqlite3"
            ' The path is wrapped in quotes so a temp folder containing spaces stays a single
            ' argument.
            p.StartInfo.Arguments = """" & Path.Combine(sDir, sName) & """"
            p.StartInfo.UseShellExecute = False
            p.StartInfo.RedirectStandardInput = True
            p.Start()
            p.StandardInput.Write(File.ReadAllText(Path.Combine(sRoot, "src", "data", Path.GetFileNameWithoutExtension(sName) & ".sql")))
            ' Closing standard input ends sqlite3's input so it exits; without it, WaitForExit
            ' would wait indefinitely.
            p.StandardInput.Close()
            p.WaitForExit()
            ' A nonzero exit code, such as from a SQL error, fails the constructor, so no test
            ' runs against a half-built file.
            Assert.Equal(0, p.ExitCode)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete also removes every file a test copied or created in the folder.
        Directory.Delete(sDir, True)
    End Sub

    ' frmCreate4.3: career.dat becomes working.cbb, user.dat a coach file, and both get their
    ' tables from default.dat by SELECT INTO ... IN "file".
    <Fact>
    Public Sub SelectIntoMakesWorkingAndCoachFiles()
        File.Copy(Path.Combine(sDir, "career.dat"), Path.Combine(sDir, "working.cbb"))
        File.Copy(Path.Combine(sDir, "user.dat"), Path.Combine(sDir, "Test Coach.coa"))
        Dim db As DAO.Database = DAODBEngine_definst.OpenDatabase(sDir & "\default.dat", True, True)
        Dim SavePath As String = sDir & "\working.cbb"
        ' The statement keeps the program's spacing, with no blanks around INTO and IN, so the
        ' parser must accept that form; the Chr(34) quotes on the Signings line produce the same
        ' text as the doubled quotes here.
        db.Execute("SELECT [Media].*INTO[MediaNews]IN """ & SavePath & """ FROM [Media]")
        db.Execute("SELECT [SeasonStats].*INTO[LastSeason]IN """ & SavePath & """ FROM [SeasonStats]")
        db.Execute("SELECT [Signings].*INTO[Signings]IN " & Chr(34) & SavePath & Chr(34) & " FROM [Signings]")
        db.Execute("SELECT [Emails].*INTO[Emails]IN """ & sDir & "\Test Coach.coa" & """ FROM [Emails]")
        db.Close()
        ReleaseComObject(db)

        db = DAODBEngine_definst.OpenDatabase(SavePath)
        Dim names As New List(Of String)
        ' Collects every table name in working.cbb by index through TableDefs.
        For t As Integer = 0 To db.TableDefs.Count - 1
            names.Add(db.TableDefs(t).Name)
        Next
        db.Close()
        Assert.Contains("MediaNews", names)
        Assert.Contains("LastSeason", names)
        ' RetiredJerseys and PlayoffStats were not copied from default.dat, so they must come from
        ' career.dat itself, showing that SELECT INTO adds tables without replacing the ones the
        ' file already had.
        Assert.Contains("RetiredJerseys", names)
        Assert.Contains("PlayoffStats", names)
        ' The file is free once closed.
        File.Delete(SavePath)
    End Sub

    ' frmCoachOffice.9: PARAMETERS pRecruit Long; ... WHERE Recruit = pRecruit.
    <Fact>
    Public Sub ParameterQueryFindsTheSigning()
        File.Copy(Path.Combine(sDir, "career.dat"), Path.Combine(sDir, "working.cbb"))
        Dim db As DAO.Database = DAODBEngine_definst.OpenDatabase(sDir & "\default.dat", True, True)
        db.Execute("SELECT [Signings].*INTO[Signings]IN """ & sDir & "\working.cbb"" FROM [Signings]")
        db.Close()
        Dim dbSave As DAO.Database = DAODBEngine_definst.OpenDatabase(sDir & "\working.cbb", True, False, ";pwd=YOUR_DB_PASSWORD")
        Dim rs As DAO.Recordset = dbSave.OpenRecordset("Signings")
        ' Three rows with Recruit 1, 2 and 3 and Team 11, 12 and 13, so a parameter value of 2
        ' should match exactly one row, whose Team is 12.
        For j As Short = 1 To 3
            rs.AddNew()
            rs.Fields("Recruit").Value = j
            rs.Fields("Team").Value = 10 + j
            rs.Fields("Type").Value = "V"
            rs.Fields("Day").Value = 200
            rs.Update(, False)
        Next
        rs.Close()
        Dim qdSigning As DAO.QueryDef = dbSave.CreateQueryDef("", "PARAMETERS pRecruit Long; SELECT * FROM Signings WHERE Recruit = pRecruit")
        qdSigning.Parameters("pRecruit").Value = CInt(2)
        rs = qdSigning.OpenRecordset()
        Assert.Equal(1, rs.RecordCount)
        Assert.Equal(12, CInt(rs.Fields("Team").Value))
        rs.Close()
        qdSigning.Close()
        dbSave.Close()
    End Sub

    ' An e-mail written to a coach file's Emails table and read back, as frmCoachOffice.5 reads it.
    <Fact>
    Public Sub EmailWrittenAndReadBack()
        Dim sCoach As String = sDir & "\Test Coach.coa"
        File.Copy(Path.Combine(sDir, "user.dat"), Path.Combine(sDir, "Test Coach.coa"))
        Dim db As DAO.Database = DAODBEngine_definst.OpenDatabase(sDir & "\default.dat", True, True)
        db.Execute("SELECT [Emails].*INTO[Emails]IN """ & sCoach & """ FROM [Emails]")
        db.Close()

        ' The database is opened exclusive and writable (third argument False), unlike default.dat
        ' above, because a row is added here.
        db = DAODBEngine_definst.OpenDatabase(sCoach, True, False, ";pwd=DB_PASSWORD")
        Dim rs As DAO.Recordset = db.OpenRecordset("Emails")
        rs.AddNew()
        rs.Fields("From").Value = "Athletic Director"
        rs.Fields("Subject").Value = "Welcome"
        rs.Fields("Message").Value = "Good luck this season."
        rs.Fields("Day").Value = 197
        rs.Fields("Read").Value = 0
        rs.Update()
        rs.Close()
        db.Close()

        db = DAODBEngine_definst.OpenDatabase(sCoach)
        ' Filters unread rows and orders them newest first by ID; the single row just written must
        ' be the first one found.
        rs = db.OpenRecordset("SELECT * FROM Emails WHERE Read = 0 ORDER BY ID Desc")
        Assert.False(rs.EOF)
        Assert.Equal("Welcome", rs.Fields("Subject").Value)
        ' The expected value is the Short 197S, so the Day field must come back as a 16-bit
        ' integer for the comparison to hold.
        Assert.Equal(197S, rs.Fields("Day").Value)
        ' The row is marked read through Edit and Update; the same filter then returns EOF, which
        ' shows the change was written.
        rs.Edit()
        rs.Fields("Read").Value = 1
        rs.Update()
        rs.Close()
        rs = db.OpenRecordset("SELECT * FROM Emails WHERE Read = 0")
        Assert.True(rs.EOF)
        rs.Close()
        db.Close()
    End Sub

    ' CSchedule reads the templates: two game slots a week, at most 14 weeks, slots 1..N.
    <Fact>
    Public Sub ScheduleTemplatesFitTheirConferences()
        Dim db As DAO.Database = DAODBEngine_definst.OpenDatabase(sDir & "\default.dat", True, True)
        ' Each template name begins with its conference size: Val("11b") reads the leading digits
        ' and gives 11, which becomes the upper bound for Home and Away.
        For Each sType As String In New String() {"8a", "9a", "10a", "11a", "11b", "11c", "12a", "12b", "12c", "12d", "13a", "14a", "16a"}
            Dim n As Integer = CInt(Val(sType))
            Dim rs As DAO.Recordset = db.OpenRecordset("SELECT * FROM Sched" & sType)
            Assert.True(rs.RecordCount > 0)
            Do Until rs.EOF
                Assert.InRange(CInt(rs.Fields("WeekNumber").Value), 1, 14)
                Assert.InRange(CInt(rs.Fields("GameNumber").Value), 1, 2)
                Assert.InRange(CInt(rs.Fields("Home").Value), 1, n)
                Assert.InRange(CInt(rs.Fields("Away").Value), 1, n)
                rs.MoveNext()
            Loop
            rs.Close()
        Next
        Dim rsConf As DAO.Recordset = db.OpenRecordset("SELECT * FROM Conferences ORDER BY ConfID")
        Dim iTeams As Integer = 0
        Do Until rsConf.EOF
            ' The leading number of ConfType must equal NumTeams, tying each conference to a
            ' template of its size; for example, a "12c" conference must list 12 teams.
            Assert.Equal(CInt(Val(rsConf.Fields("ConfType").Value)), CInt(rsConf.Fields("NumTeams").Value))
            iTeams += rsConf.Fields("NumTeams").Value
            rsConf.MoveNext()
        Loop
        rsConf.Close()
        Assert.InRange(iTeams, 120, 352)
        db.Close()
    End Sub

    ' A number is a position, a string the key (CStr(PlayerID)).
    <Fact>
    Public Sub PlayerListByPositionAndByKey()
        ' Items are added with PlayerID 10, 20 and 30, so positions and keys give different
        ' answers.
        Dim list As New clsPlayerList
        For i As Short = 1 To 3
            Dim p As New clsPlayer
            p.PlayerID = i * 10
            list.Add(p)
        Next
        Assert.Equal(3, CInt(list.Count))
        Assert.Equal(20S, list.Item(2).PlayerID)
        ' A Short argument is a 1-based position and a string is a key: Item(2) is the second item
        ' added (PlayerID 20), and "30" finds PlayerID 30 by key.
        Assert.Equal(30S, list("30").PlayerID)
        list.Delete("20")
        ' After key "20" is deleted, the later items move up, so position 2 now holds PlayerID 30.
        Assert.Equal(30S, list(2).PlayerID)
    End Sub
End Class
