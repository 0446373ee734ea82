Imports System.IO
Imports System.Reflection

''' <summary>
''' The league file saves\&lt;save name&gt;.cbb: every league global, written by StoreBinary and read
''' back by LoadGameBinary: the Config_Input header of counts, then each record in the layout of
''' its modUserTypes *_Input structure. The in-season code works on the copies saves\working.cbb and
''' saves\*.coa; StoreBinary puts them back into the league's folder saves\&lt;save name&gt;\ and
''' LoadGameBinary takes them out again.
''' </summary>
Module modSaveGame

    ' Per record class and layout, how each field of the layout is reached on the class.
    Private oLayouts As New Hashtable

    ''' <summary>
    ''' Sets every league global to a new empty instance (the globals frmExitLeague clears).
    ''' </summary>
    Public Sub CleanStructures()
        Dim i As Short

        Config = New clsConfig
        PlayerList = New clsPlayerList
        CoachList = New clsCoachList
        TeamList = New clsTeamList
        ConferenceList = New clsConferenceList
        CurrentStatsList = New clsStatsList
        Tourn1StatsList = New clsStatsList
        Tourn2StatsList = New clsStatsList
        Tourn3StatsList = New clsStatsList
        InjuryList = New clsinjuryList
        For i = 1 To 142
            ScheduleList(i) = New clsScheduleList
        Next i
        League = New clsLeague
        TeamStatsList = New clsTeamStatsList
        AwardList = New clsAwardList
        RecruitList = New clsRecruitList
        TeamGameRecordList = New clsTeamRecordList
        TeamSeasonRecordList = New clsTeamRecordList
        TeamCareerRecordList = New clsTeamRecordList
        ConfGameRecordList = New clsTeamRecordList
        ConfSeasonRecordList = New clsTeamRecordList
        ConfCareerRecordList = New clsTeamRecordList
        LeagueGameRecord = New clsTeamRecord
        LeagueSeasonRecord = New clsTeamRecord
        LeagueCareerRecord = New clsTeamRecord
        PlayList = New clsPlayList
        SuggestionList = New clsSuggestionList
        RecruitReportList = New clsRecruitReportList
        TransferList = New clsTransferList

    End Sub

    ''' <summary>
    ''' The league lists in file order with their record layouts. The first fifteen are counted in
    ''' the header, in Config's order; each of the others is preceded by its own count.
    ''' </summary>
    Private Function LeagueGlobals() As ArrayList
        Dim oList As New ArrayList
        Dim i As Short

        oList.Add(New Object() {AwardList, GetType(Award_Input)})
        oList.Add(New Object() {CoachList, GetType(Coach_Input)})
        oList.Add(New Object() {ConferenceList, GetType(Conference_Input)})
        oList.Add(New Object() {InjuryList, GetType(Injury_Input)})
        oList.Add(New Object() {PlayerList, GetType(Player_Input)})
        oList.Add(New Object() {CurrentStatsList, GetType(Stat_Input)})
        oList.Add(New Object() {Tourn1StatsList, GetType(Stat_Input)})
        oList.Add(New Object() {Tourn2StatsList, GetType(Stat_Input)})
        oList.Add(New Object() {Tourn3StatsList, GetType(Stat_Input)})
        oList.Add(New Object() {TeamList, GetType(Team_Input)})
        oList.Add(New Object() {TransferList, GetType(Transfer_Input)})
        oList.Add(New Object() {RecruitList, GetType(Recruit_Input)})
        oList.Add(New Object() {RecruitReportList, GetType(RecruitReport_Input)})
        oList.Add(New Object() {PlayList, GetType(Play_Input)})
        oList.Add(New Object() {SuggestionList, GetType(Suggestion_Input)})
        For i = 1 To 142
            oList.Add(New Object() {ScheduleList(i), GetType(Schedule_Input)})
        Next i
        oList.Add(New Object() {TeamStatsList, GetType(TeamStat_Input)})
        oList.Add(New Object() {TeamGameRecordList, GetType(TeamRecord_Input)})
        oList.Add(New Object() {TeamSeasonRecordList, GetType(TeamRecord_Input)})
        oList.Add(New Object() {TeamCareerRecordList, GetType(TeamRecord_Input)})
        oList.Add(New Object() {ConfGameRecordList, GetType(TeamRecord_Input)})
        oList.Add(New Object() {ConfSeasonRecordList, GetType(TeamRecord_Input)})
        oList.Add(New Object() {ConfCareerRecordList, GetType(TeamRecord_Input)})
        LeagueGlobals = oList
    End Function

    ''' <summary>
    ''' Writes the league to sFile, then copies the working database and the coach files into the
    ''' league's folder.
    ''' </summary>
    Public Sub StoreBinary(ByVal sFile As String)
        Dim oWriter As BinaryWriter
        Dim oGlobals As ArrayList
        Dim i, j As Short
        Dim sFolder As String
        Dim sCoach As String

        With Config
            .iAwards = AwardList.Count
            .iCoaches = CoachList.Count
            .iConferences = ConferenceList.Count
            .iInjuries = InjuryList.Count
            .iPlayers = PlayerList.Count
            .iCurrentStats = CurrentStatsList.Count
            .iTourn1Stats = Tourn1StatsList.Count
            .iTourn2Stats = Tourn2StatsList.Count
            .iTourn3Stats = Tourn3StatsList.Count
            .iTeams = TeamList.Count
            .iTransfers = TransferList.Count
            .iRecruitPool = RecruitList.Count
            .iRecruitReports = RecruitReportList.Count
            .iPlays = PlayList.Count
            .iSuggestions = SuggestionList.Count
        End With
        oWriter = New BinaryWriter(File.Create(sFile))
        WriteRecord(oWriter, Config, GetType(Config_Input))
        oGlobals = LeagueGlobals()
        For i = 0 To oGlobals.Count - 1
            If i >= 15 Then oWriter.Write(CShort(oGlobals(i)(0).Count))
            For j = 1 To oGlobals(i)(0).Count
                WriteRecord(oWriter, oGlobals(i)(0).Item(j), oGlobals(i)(1))
            Next j
        Next i
        WriteRecord(oWriter, League, GetType(League_Input))
        WriteRecord(oWriter, LeagueGameRecord, GetType(TeamRecord_Input))
        WriteRecord(oWriter, LeagueSeasonRecord, GetType(TeamRecord_Input))
        WriteRecord(oWriter, LeagueCareerRecord, GetType(TeamRecord_Input))
        oWriter.Close()

        sFolder = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName
        If Dir(sFolder, FileAttribute.Directory) = "" Then MkDir(sFolder)
        If fileExists(My.Application.Info.DirectoryPath & "\saves\working.cbb") Then
            FileCopy(My.Application.Info.DirectoryPath & "\saves\working.cbb", sFolder & "\career.cbb")
        End If
        sCoach = Dir(My.Application.Info.DirectoryPath & "\saves\*.coa", FileAttribute.Normal)
        Do While sCoach <> ""
            FileCopy(My.Application.Info.DirectoryPath & "\saves\" & sCoach, sFolder & "\" & sCoach)
            sCoach = Dir()
        Loop

    End Sub

    ''' <summary>
    ''' Reads what StoreBinary wrote into the (cleaned) league globals, then puts the league's
    ''' working copies in place: career.cbb as saves\working.cbb and the coach files in saves\.
    ''' </summary>
    Public Sub LoadGameBinary(ByVal sFile As String)
        Dim oReader As BinaryReader
        Dim oGlobals As ArrayList
        Dim iCounts() As Short
        Dim oRecord As Object
        Dim i, j, n As Short
        Dim sFolder As String
        Dim sCoach As String

        oReader = New BinaryReader(File.OpenRead(sFile))
        ReadRecord(oReader, Config, GetType(Config_Input))
        With Config
            iCounts = New Short() {.iAwards, .iCoaches, .iConferences, .iInjuries, .iPlayers, .iCurrentStats, .iTourn1Stats, .iTourn2Stats, .iTourn3Stats, .iTeams, .iTransfers, .iRecruitPool, .iRecruitReports, .iPlays, .iSuggestions}
        End With
        oGlobals = LeagueGlobals()
        For i = 0 To oGlobals.Count - 1
            If i < 15 Then n = iCounts(i) Else n = oReader.ReadInt16()
            For j = 1 To n
                oRecord = Activator.CreateInstance(RecordClass(oGlobals(i)(1)))
                ReadRecord(oReader, oRecord, oGlobals(i)(1))
                oGlobals(i)(0).Add(oRecord)
            Next j
        Next i
        ReadRecord(oReader, League, GetType(League_Input))
        ReadRecord(oReader, LeagueGameRecord, GetType(TeamRecord_Input))
        ReadRecord(oReader, LeagueSeasonRecord, GetType(TeamRecord_Input))
        ReadRecord(oReader, LeagueCareerRecord, GetType(TeamRecord_Input))
        oReader.Close()

        sFolder = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName
        FileCopy(sFolder & "\career.cbb", My.Application.Info.DirectoryPath & "\saves\working.cbb")
        sCoach = Dir(sFolder & "\*.coa", FileAttribute.Normal)
        Do While sCoach <> ""
            FileCopy(sFolder & "\" & sCoach, My.Application.Info.DirectoryPath & "\saves\" & sCoach)
            sCoach = Dir()
        Loop

    End Sub

    ''' <summary>The class that holds a layout's records: clsPlayer for Player_Input ...</summary>
    Private Function RecordClass(ByVal oLayout As Type) As Type
        RecordClass = GetType(modSaveGame).Assembly.GetType("EVBEMEX.cls" & Replace(oLayout.Name, "_Input", ""), True, True)
    End Function

    ''' <summary>
    ''' For each field of the layout: the field itself, the class's public field or property of that
    ''' name, or its Get/Set pair (taking the indices of an array field), and for an array field the
    ''' layout's own array after Initialize, which gives its bounds. A field the class does not keep
    ''' is written empty and passed over when read.
    ''' </summary>
    Private Function Layout(ByVal oClass As Type, ByVal oLayout As Type) As ArrayList
        Dim oFields As ArrayList
        Dim oTemplate As ValueType
        Dim oField As FieldInfo
        Dim oMember As MemberInfo
        Dim oGet, oSet As MethodInfo
        Dim oArray As Array
        Dim iRank As Integer
        Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase

        oFields = oLayouts(oClass.Name & oLayout.Name)
        If oFields IsNot Nothing Then Return oFields
        oFields = New ArrayList
        oTemplate = Activator.CreateInstance(oLayout)
        If oLayout.GetMethod("Initialize") IsNot Nothing Then oLayout.GetMethod("Initialize").Invoke(oTemplate, Nothing)
        For Each oField In oLayout.GetFields()
            oArray = TryCast(oField.GetValue(oTemplate), Array)
            If oArray Is Nothing Then iRank = 0 Else iRank = oArray.Rank
            oMember = oClass.GetField(oField.Name, Flags)
            If oMember Is Nothing Then oMember = oClass.GetProperty(oField.Name, Flags, Nothing, Nothing, Type.EmptyTypes, Nothing)
            oGet = Nothing
            oSet = Nothing
            If oMember Is Nothing Then
                For Each oMethod As MethodInfo In oClass.GetMethods(Flags)
                    If String.Compare(oMethod.Name, "Get" & oField.Name, True) = 0 And oMethod.GetParameters().Length = iRank Then oGet = oMethod
                    If String.Compare(oMethod.Name, "Set" & oField.Name, True) = 0 And oMethod.GetParameters().Length = iRank + 1 Then oSet = oMethod
                Next
            End If
            oFields.Add(New Object() {oField, oMember, oGet, oSet, Indices(oArray, True), Indices(oArray, False)})
        Next
        oLayouts(oClass.Name & oLayout.Name) = oFields
        Layout = oFields
    End Function

    ''' <summary>
    ''' Every index of an array of rank 1 or 2, in row order: as the Short arguments of a Get/Set
    ''' pair, or as the Integer indices of the array itself. A field that is no array has one, empty.
    ''' </summary>
    Private Function Indices(ByVal oArray As Array, ByVal bArguments As Boolean) As ArrayList
        Dim i, j As Integer
        Indices = New ArrayList
        If oArray Is Nothing Then
            Indices.Add(New Object() {})
        ElseIf oArray.Rank = 1 Then
            For i = 0 To oArray.GetUpperBound(0)
                If bArguments Then Indices.Add(New Object() {CShort(i)}) Else Indices.Add(New Integer() {i})
            Next i
        Else
            For i = 0 To oArray.GetUpperBound(0)
                For j = 0 To oArray.GetUpperBound(1)
                    If bArguments Then Indices.Add(New Object() {CShort(i), CShort(j)}) Else Indices.Add(New Integer() {i, j})
                Next j
            Next i
        End If
    End Function

    Private Sub WriteRecord(ByVal oWriter As BinaryWriter, ByVal oRecord As Object, ByVal oLayout As Type)
        Dim oTeamRecord As clsTeamRecord = TryCast(oRecord, clsTeamRecord)
        Dim oEntry() As Object
        Dim oMember As Object
        Dim oArguments, oIndices As ArrayList
        Dim oValue As Object
        Dim i, j As Short

        If oLayout Is GetType(TeamRecord_Input) Then
            ' One layout for each statistic slot: its 32 ranked entries.
            For j = 0 To 17
                oWriter.Write(CInt(oTeamRecord.TeamID))
                For i = 0 To 31 : oWriter.Write(oTeamRecord.Item(i).BinaryGetFName(j) & "") : Next i
                For i = 0 To 31 : oWriter.Write(oTeamRecord.Item(i).BinaryGetLName(j) & "") : Next i
                For i = 0 To 31 : oWriter.Write(CDbl(oTeamRecord.Item(i).BinaryGetValue(j))) : Next i
                For i = 0 To 31 : oWriter.Write(CShort(oTeamRecord.Item(i).BinaryGetTeam(j))) : Next i
                For i = 0 To 31 : oWriter.Write(CShort(oTeamRecord.Item(i).BinaryGetYear(j))) : Next i
                For i = 0 To 31 : oWriter.Write(CShort(oTeamRecord.Item(i).BinaryGetOpp(j))) : Next i
                For i = 0 To 31 : oWriter.Write(CShort(oTeamRecord.Item(i).BinaryGetHome(j))) : Next i
            Next j
            Exit Sub
        End If
        For Each oEntry In Layout(oRecord.GetType(), oLayout)
            If TypeOf oEntry(1) Is FieldInfo Then
                oMember = CType(oEntry(1), FieldInfo).GetValue(oRecord)
            ElseIf TypeOf oEntry(1) Is PropertyInfo Then
                oMember = CType(oEntry(1), PropertyInfo).GetValue(oRecord, Nothing)
            Else
                oMember = Nothing
            End If
            oArguments = oEntry(4)
            oIndices = oEntry(5)
            For i = 0 To oArguments.Count - 1
                If oEntry(2) IsNot Nothing Then
                    oValue = CType(oEntry(2), MethodInfo).Invoke(oRecord, oArguments(i))
                ElseIf TypeOf oMember Is Array Then
                    oValue = CType(oMember, Array).GetValue(CType(oIndices(i), Integer()))
                Else
                    oValue = oMember
                End If
                WriteField(oWriter, oValue, ElementType(oEntry(0)))
            Next i
        Next
    End Sub

    Private Sub ReadRecord(ByVal oReader As BinaryReader, ByVal oRecord As Object, ByVal oLayout As Type)
        Dim oTeamRecord As clsTeamRecord = TryCast(oRecord, clsTeamRecord)
        Dim oEntry() As Object
        Dim oMember As Object = Nothing
        Dim oType As Type = Nothing
        Dim oArguments, oIndices As ArrayList
        Dim oValue As Object
        Dim oArgs() As Object
        Dim oParams() As ParameterInfo
        Dim i, j As Short

        If oLayout Is GetType(TeamRecord_Input) Then
            For j = 0 To 17
                oTeamRecord.TeamID = oReader.ReadInt32()
                For i = 0 To 31 : oTeamRecord.Item(i).BinarySetFName(j, oReader.ReadString()) : Next i
                For i = 0 To 31 : oTeamRecord.Item(i).BinarySetLName(j, oReader.ReadString()) : Next i
                For i = 0 To 31 : oTeamRecord.Item(i).BinarySetValue(j, oReader.ReadDouble()) : Next i
                For i = 0 To 31 : oTeamRecord.Item(i).BinarySetTeam(j, oReader.ReadInt16()) : Next i
                For i = 0 To 31 : oTeamRecord.Item(i).BinarySetYear(j, oReader.ReadInt16()) : Next i
                For i = 0 To 31 : oTeamRecord.Item(i).BinarySetOpp(j, oReader.ReadInt16()) : Next i
                For i = 0 To 31 : oTeamRecord.Item(i).BinarySetHome(j, oReader.ReadInt16()) : Next i
            Next j
            Exit Sub
        End If
        For Each oEntry In Layout(oRecord.GetType(), oLayout)
            If TypeOf oEntry(1) Is FieldInfo Then
                oMember = CType(oEntry(1), FieldInfo).GetValue(oRecord)
                oType = CType(oEntry(1), FieldInfo).FieldType
            ElseIf TypeOf oEntry(1) Is PropertyInfo Then
                oMember = CType(oEntry(1), PropertyInfo).GetValue(oRecord, Nothing)
                oType = CType(oEntry(1), PropertyInfo).PropertyType
            End If
            oArguments = oEntry(4)
            oIndices = oEntry(5)
            For i = 0 To oArguments.Count - 1
                oValue = ReadField(oReader, ElementType(oEntry(0)))
                If oEntry(3) IsNot Nothing Then
                    oParams = CType(oEntry(3), MethodInfo).GetParameters()
                    oArgs = New Object(CType(oArguments(i), Object()).Length) {}
                    oArgs(0) = Convert(oValue, oParams(0).ParameterType)
                    CType(oArguments(i), Object()).CopyTo(oArgs, 1)
                    CType(oEntry(3), MethodInfo).Invoke(oRecord, oArgs)
                ElseIf TypeOf oMember Is Array Then
                    CType(oMember, Array).SetValue(Convert(oValue, oType.GetElementType()), CType(oIndices(i), Integer()))
                ElseIf TypeOf oEntry(1) Is FieldInfo Then
                    CType(oEntry(1), FieldInfo).SetValue(oRecord, Convert(oValue, oType))
                ElseIf TypeOf oEntry(1) Is PropertyInfo Then
                    CType(oEntry(1), PropertyInfo).SetValue(oRecord, Convert(oValue, oType), Nothing)
                End If
            Next i
        Next
    End Sub

    Private Function ElementType(ByVal oField As FieldInfo) As Type
        ElementType = oField.FieldType
        If ElementType.IsArray Then ElementType = ElementType.GetElementType()
    End Function

    ''' <summary>A value in the layout's type; an Object field keeps whether it is empty, a number or text.</summary>
    Private Sub WriteField(ByVal oWriter As BinaryWriter, ByVal oValue As Object, ByVal oType As Type)
        Select Case Type.GetTypeCode(oType)
            Case TypeCode.Boolean : oWriter.Write(CBool(oValue))
            Case TypeCode.Int16 : oWriter.Write(CShort(oValue))
            Case TypeCode.Int32 : oWriter.Write(CInt(oValue))
            Case TypeCode.Double : oWriter.Write(CDbl(oValue))
            Case TypeCode.String : oWriter.Write(CStr(oValue) & "")
            Case Else
                If oValue Is Nothing Then
                    oWriter.Write(CByte(0))
                ElseIf TypeOf oValue Is String Then
                    oWriter.Write(CByte(2)) : oWriter.Write(CStr(oValue))
                Else
                    oWriter.Write(CByte(1)) : oWriter.Write(CDbl(oValue))
                End If
        End Select
    End Sub

    Private Function ReadField(ByVal oReader As BinaryReader, ByVal oType As Type) As Object
        Select Case Type.GetTypeCode(oType)
            Case TypeCode.Boolean : ReadField = oReader.ReadBoolean()
            Case TypeCode.Int16 : ReadField = oReader.ReadInt16()
            Case TypeCode.Int32 : ReadField = oReader.ReadInt32()
            Case TypeCode.Double : ReadField = oReader.ReadDouble()
            Case TypeCode.String : ReadField = oReader.ReadString()
            Case Else
                Select Case oReader.ReadByte()
                    Case 0 : ReadField = Nothing
                    Case 2 : ReadField = oReader.ReadString()
                    Case Else : ReadField = oReader.ReadDouble()
                End Select
        End Select
    End Function

    ''' <summary>A value read in the layout's type, in the type the class keeps it.</summary>
    Private Function Convert(ByVal oValue As Object, ByVal oType As Type) As Object
        If oValue Is Nothing Or oType Is GetType(Object) Then Return oValue
        Convert = CTypeDynamic(oValue, oType)
    End Function

End Module
