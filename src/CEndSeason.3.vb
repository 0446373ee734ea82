' Builds a fresh recruit list for a new season. It reads first names, last names and high schools
' from default.dat into shared arrays, with each list capped. Each school is also filed under its
' state. All reading is done and the database is closed before CreateRecruit is called 1800 times.
Option Strict Off
Option Explicit On

Partial Public Class CEndSeason
	Dim DB As DAO.Database
	Dim dbRecordset As DAO.Recordset
	
	Private Sub CreateNewCollege()
		'initialize new list of players
		modGlobal.RecruitList = Nothing
		modGlobal.RecruitList = New clsRecruitList
		
		'create database connection
        DB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
		
		'get total of available names - 5000 max currently
		dbRecordset = DB.OpenRecordset("USFirstName")
		' The counts are capped at the same limits that the read loops below use when they stop
		' storing rows.
		dbFirstNameCount = dbRecordset.RecordCount
		If dbFirstNameCount > 5000 Then dbFirstNameCount = 5000
		dbRecordset.Close()
		dbRecordset = DB.OpenRecordset("USLastName")
		dbLastNameCount = dbRecordset.RecordCount
		If dbLastNameCount > 5000 Then dbLastNameCount = 5000
		dbRecordset.Close()
		
		'get total high schools - 14000 max
		dbRecordset = DB.OpenRecordset("HighSchools")
		dbHighSchoolCount = dbRecordset.RecordCount
		If dbHighSchoolCount > 14000 Then dbHighSchoolCount = 14000
		dbRecordset.Close()
		
		Dim X As Short
		Dim sCount As Short = 0
		
		'first read in all first names
		dbRecordset = DB.OpenRecordset("USFirstName")
		' Rows past 5000 are still walked but not stored. Storage starts at index 1 because sCount
		' is incremented before it is used.
		Do While dbRecordset.EOF = False
			If sCount < 5000 Then
				sCount = sCount + 1
                dbFirstNames(sCount) = dbRecordset.Fields("FirstName").Value
			End If
			dbRecordset.MoveNext()
		Loop 
		dbRecordset.Close()
		sCount = 0
		
		dbRecordset = DB.OpenRecordset("USLastName")
		Do While dbRecordset.EOF = False
			If sCount < 5000 Then
				sCount = sCount + 1
                dbLastNames(sCount) = dbRecordset.Fields("LastName").Value
			End If
			dbRecordset.MoveNext()
		Loop 
		dbRecordset.Close()
		sCount = 0
		
		'read in all high schools
		For sCount = 1 To 50
			' The 50 per-state counters are zeroed so each state's school bucket fills from slot
			' 1.
			dbSplitCounts(sCount) = 0
		Next sCount
		sCount = 0
		
		dbRecordset = DB.OpenRecordset("HighSchools")
		Do While dbRecordset.EOF = False
			If sCount < 14000 Then
				sCount = sCount + 1
                dbHighSchools(sCount) = dbRecordset.Fields("HighSchool").Value
                dbHometown(sCount) = dbRecordset.Fields("Hometown").Value
                dbState(sCount) = dbRecordset.Fields("State").Value
                dbRegion(sCount) = dbRecordset.Fields("Region").Value
                ' The state's counter is bumped first and then used as the slot index, so the
                ' third school read for a state lands at index 3 of that state's row.
                dbSplitCounts(GetStateNumber(dbRecordset.Fields("State").Value)) = dbSplitCounts(GetStateNumber(dbRecordset.Fields("State").Value)) + 1
                dbSplitSchools(GetStateNumber(dbRecordset.Fields("State").Value), dbSplitCounts(GetStateNumber(dbRecordset.Fields("State").Value))) = dbRecordset.Fields("HighSchool").Value
                dbSplitTowns(GetStateNumber(dbRecordset.Fields("State").Value), dbSplitCounts(GetStateNumber(dbRecordset.Fields("State").Value))) = dbRecordset.Fields("HomeTown").Value
			End If
			dbRecordset.MoveNext()
		Loop 
		dbRecordset.Close()
		DB.Close()
		
		Dim X2 As Short
		Dim Y As Short
		
		X2 = 0
		' Three hundred groups of five, then sixty more, give X2 values from 1 to 1800, with Y
		' cycling 1 to 5 in each group; this matches iRecruitPool below.
		For X = 1 To 300
			For Y = 1 To 5
				X2 = X2 + 1
				Call CreateRecruit(Y, X2)
			Next Y
		Next X
		For X = 1 To 60
			For Y = 1 To 5
				X2 = X2 + 1
				Call CreateRecruit(Y, X2)
			Next Y
		Next X
		
		Config.iRecruitPool = 1800

        iIncrements += 1
        frmPopup.MoveBar()
	End Sub
End Class
