Imports System.IO
Imports System.Reflection

''' <summary>
''' The league file saves\&lt;save name&gt;.cbb: every league global, written by StoreBinary and read
''' back by LoadGameBinary. The in-season code works on the copies saves\working.cbb and
''' saves\*.coa; StoreBinary puts them back into the league's folder saves\&lt;save name&gt;\ and
''' LoadGameBinary takes them out again.
''' </summary>
Module modSaveGame

    ' File header: a mark and the layout version.
    Private Const SaveMark As String = "EVBEMEX-CBB"
    Private Const SaveVersion As Integer = 1

    ' Value tags
    Private Const tagNothing As Byte = 0
    Private Const tagBoolean As Byte = 1
    Private Const tagByte As Byte = 2
    Private Const tagShort As Byte = 3
    Private Const tagInteger As Byte = 4
    Private Const tagLong As Byte = 5
    Private Const tagSingle As Byte = 6
    Private Const tagDouble As Byte = 7
    Private Const tagDecimal As Byte = 8
    Private Const tagDate As Byte = 9
    Private Const tagChar As Byte = 10
    Private Const tagString As Byte = 11
    Private Const tagArray As Byte = 20
    Private Const tagList As Byte = 30
    Private Const tagObject As Byte = 31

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
    ''' The league globals in file order, after Config. ScheduleList(1 to 142) stands between
    ''' InjuryList and League.
    ''' </summary>
    Private Function LeagueGlobals() As ArrayList
        Dim oList As New ArrayList
        Dim i As Short

        oList.Add(PlayerList)
        oList.Add(CoachList)
        oList.Add(TeamList)
        oList.Add(ConferenceList)
        oList.Add(CurrentStatsList)
        oList.Add(Tourn1StatsList)
        oList.Add(Tourn2StatsList)
        oList.Add(Tourn3StatsList)
        oList.Add(InjuryList)
        For i = 1 To 142
            oList.Add(ScheduleList(i))
        Next i
        oList.Add(League)
        oList.Add(TeamStatsList)
        oList.Add(AwardList)
        oList.Add(RecruitList)
        oList.Add(TeamGameRecordList)
        oList.Add(TeamSeasonRecordList)
        oList.Add(TeamCareerRecordList)
        oList.Add(ConfGameRecordList)
        oList.Add(ConfSeasonRecordList)
        oList.Add(ConfCareerRecordList)
        oList.Add(LeagueGameRecord)
        oList.Add(LeagueSeasonRecord)
        oList.Add(LeagueCareerRecord)
        oList.Add(PlayList)
        oList.Add(SuggestionList)
        oList.Add(RecruitReportList)
        oList.Add(TransferList)
        LeagueGlobals = oList
    End Function

    ''' <summary>
    ''' Writes the league to sFile, then copies the working database and the coach files into the
    ''' league's folder.
    ''' </summary>
    Public Sub StoreBinary(ByVal sFile As String)
        Dim oWriter As BinaryWriter
        Dim oGlobal As Object
        Dim sFolder As String
        Dim sCoach As String

        oWriter = New BinaryWriter(File.Create(sFile))
        oWriter.Write(SaveMark)
        oWriter.Write(SaveVersion)
        WriteValue(oWriter, Config)
        For Each oGlobal In LeagueGlobals()
            WriteValue(oWriter, oGlobal)
        Next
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
        Dim oGlobal As Object
        Dim sFolder As String
        Dim sCoach As String

        oReader = New BinaryReader(File.OpenRead(sFile))
        If oReader.ReadString() <> SaveMark Or oReader.ReadInt32() <> SaveVersion Then
            oReader.Close()
            MsgBox("This file is not a league saved by this version.")
            Exit Sub
        End If
        Config = ReadValue(oReader, Nothing, Config)
        For Each oGlobal In LeagueGlobals()
            ReadValue(oReader, Nothing, oGlobal)
        Next
        oReader.Close()

        sFolder = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName
        FileCopy(sFolder & "\career.cbb", My.Application.Info.DirectoryPath & "\saves\working.cbb")
        sCoach = Dir(sFolder & "\*.coa", FileAttribute.Normal)
        Do While sCoach <> ""
            FileCopy(sFolder & "\" & sCoach, My.Application.Info.DirectoryPath & "\saves\" & sCoach)
            sCoach = Dir()
        Loop

    End Sub

    ''' <summary>
    ''' A list of the program (clsPlayerList, clsTeamList ...) is kept through its own Count, Item
    ''' and Add, so each list rebuilds its keys as it adds.
    ''' </summary>
    Private Function IsList(ByVal oType As Type) As Boolean
        IsList = oType.Assembly Is GetType(modSaveGame).Assembly _
            And oType.GetMember("Count").Length > 0 And oType.GetMember("Item").Length > 0 _
            And oType.GetMethod("Add", BindingFlags.Public Or BindingFlags.Instance) IsNot Nothing
    End Function

    Private Function FindType(ByVal sName As String) As Type
        FindType = GetType(modSaveGame).Assembly.GetType(sName)
        If FindType Is Nothing Then FindType = Type.GetType(sName)
    End Function

    ''' <summary>
    ''' The data fields of a class of the program, its own and those of its bases.
    ''' </summary>
    Private Function DataFields(ByVal oType As Type) As ArrayList
        Dim oFields As New ArrayList
        Dim oField As FieldInfo

        Do While oType IsNot Nothing AndAlso oType.Assembly Is GetType(modSaveGame).Assembly
            For Each oField In oType.GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                If Not GetType([Delegate]).IsAssignableFrom(oField.FieldType) Then oFields.Add(oField)
            Next
            oType = oType.BaseType
        Loop
        DataFields = oFields
    End Function

    Private Sub WriteValue(ByVal oWriter As BinaryWriter, ByVal oValue As Object)
        Dim oType As Type
        Dim oArray As Array
        Dim oElement As Object
        Dim oFields As ArrayList
        Dim oField As FieldInfo
        Dim i As Integer

        If oValue Is Nothing Then
            oWriter.Write(tagNothing)
            Exit Sub
        End If

        oType = oValue.GetType()
        If TypeOf oValue Is Boolean Then
            oWriter.Write(tagBoolean) : oWriter.Write(CBool(oValue))
        ElseIf TypeOf oValue Is Byte Then
            oWriter.Write(tagByte) : oWriter.Write(CByte(oValue))
        ElseIf TypeOf oValue Is Short Then
            oWriter.Write(tagShort) : oWriter.Write(CShort(oValue))
        ElseIf TypeOf oValue Is Integer Then
            oWriter.Write(tagInteger) : oWriter.Write(CInt(oValue))
        ElseIf TypeOf oValue Is Long Then
            oWriter.Write(tagLong) : oWriter.Write(CLng(oValue))
        ElseIf TypeOf oValue Is Single Then
            oWriter.Write(tagSingle) : oWriter.Write(CSng(oValue))
        ElseIf TypeOf oValue Is Double Then
            oWriter.Write(tagDouble) : oWriter.Write(CDbl(oValue))
        ElseIf TypeOf oValue Is Decimal Then
            oWriter.Write(tagDecimal) : oWriter.Write(CDec(oValue))
        ElseIf TypeOf oValue Is Date Then
            oWriter.Write(tagDate) : oWriter.Write(CDate(oValue).ToBinary())
        ElseIf TypeOf oValue Is Char Then
            oWriter.Write(tagChar) : oWriter.Write(CChar(oValue))
        ElseIf TypeOf oValue Is String Then
            oWriter.Write(tagString) : oWriter.Write(CStr(oValue))
        ElseIf oType.IsArray Then
            oArray = CType(oValue, Array)
            oWriter.Write(tagArray)
            oWriter.Write(oType.GetElementType().FullName)
            oWriter.Write(oArray.Rank)
            For i = 0 To oArray.Rank - 1
                oWriter.Write(oArray.GetLowerBound(i))
                oWriter.Write(oArray.GetLength(i))
            Next i
            For Each oElement In oArray
                WriteValue(oWriter, oElement)
            Next
        ElseIf IsList(oType) Then
            oWriter.Write(tagList)
            oWriter.Write(oType.FullName)
            oWriter.Write(CInt(oValue.Count))
            For i = 1 To CInt(oValue.Count)
                WriteValue(oWriter, oValue.Item(i))
            Next i
        ElseIf oType.Assembly Is GetType(modSaveGame).Assembly Then
            oFields = DataFields(oType)
            oWriter.Write(tagObject)
            oWriter.Write(oType.FullName)
            oWriter.Write(oFields.Count)
            For Each oField In oFields
                oWriter.Write(oField.DeclaringType.Name & "." & oField.Name)
                WriteValue(oWriter, oField.GetValue(oValue))
            Next
        Else
            ' Anything else (pictures, database handles ...) is not league data.
            oWriter.Write(tagNothing)
        End If

    End Sub

    ''' <summary>
    ''' Reads one value. A list or object is read into oInto when it is given (the league globals),
    ''' otherwise into a new instance of the written type.
    ''' </summary>
    Private Function ReadValue(ByVal oReader As BinaryReader, ByVal oFieldType As Type, Optional ByVal oInto As Object = Nothing) As Object
        Dim bTag As Byte
        Dim oType As Type
        Dim oArray As Array
        Dim iRank, iCount, i, j As Integer
        Dim iLower() As Integer
        Dim iLength() As Integer
        Dim iIndex() As Integer
        Dim oObject As Object
        Dim oFields As New Hashtable
        Dim oField As FieldInfo
        Dim sName As String
        Dim oValue As Object

        bTag = oReader.ReadByte()
        Select Case bTag
            Case tagNothing
                ReadValue = Nothing
            Case tagBoolean
                ReadValue = oReader.ReadBoolean()
            Case tagByte
                ReadValue = oReader.ReadByte()
            Case tagShort
                ReadValue = oReader.ReadInt16()
            Case tagInteger
                ReadValue = oReader.ReadInt32()
            Case tagLong
                ReadValue = oReader.ReadInt64()
            Case tagSingle
                ReadValue = oReader.ReadSingle()
            Case tagDouble
                ReadValue = oReader.ReadDouble()
            Case tagDecimal
                ReadValue = oReader.ReadDecimal()
            Case tagDate
                ReadValue = Date.FromBinary(oReader.ReadInt64())
            Case tagChar
                ReadValue = oReader.ReadChar()
            Case tagString
                ReadValue = oReader.ReadString()
            Case tagArray
                oType = FindType(oReader.ReadString())
                iRank = oReader.ReadInt32()
                ReDim iLower(iRank - 1)
                ReDim iLength(iRank - 1)
                ReDim iIndex(iRank - 1)
                For i = 0 To iRank - 1
                    iLower(i) = oReader.ReadInt32()
                    iLength(i) = oReader.ReadInt32()
                    iIndex(i) = iLower(i)
                Next i
                oArray = Array.CreateInstance(oType, iLength, iLower)
                ' Elements come in the order For Each gives them: the last index runs fastest.
                iCount = oArray.Length
                For j = 1 To iCount
                    oArray.SetValue(ReadValue(oReader, oType), iIndex)
                    For i = iRank - 1 To 0 Step -1
                        iIndex(i) = iIndex(i) + 1
                        If iIndex(i) < iLower(i) + iLength(i) Then Exit For
                        iIndex(i) = iLower(i)
                    Next i
                Next j
                ReadValue = oArray
            Case tagList
                oType = FindType(oReader.ReadString())
                If oInto Is Nothing Then oInto = Activator.CreateInstance(oType, True)
                iCount = oReader.ReadInt32()
                For i = 1 To iCount
                    oInto.Add(ReadValue(oReader, Nothing))
                Next i
                ReadValue = oInto
            Case Else
                oType = FindType(oReader.ReadString())
                If oInto Is Nothing Then oInto = Activator.CreateInstance(oType, True)
                For Each oField In DataFields(oType)
                    oFields(oField.DeclaringType.Name & "." & oField.Name) = oField
                Next
                iCount = oReader.ReadInt32()
                For i = 1 To iCount
                    sName = oReader.ReadString()
                    oValue = ReadValue(oReader, Nothing)
                    ' A field the class no longer has is passed over.
                    If oFields.ContainsKey(sName) Then
                        oField = oFields(sName)
                        If oValue IsNot Nothing AndAlso Not oField.FieldType.IsAssignableFrom(oValue.GetType()) AndAlso Not oField.FieldType.IsArray Then
                            oValue = CTypeDynamic(oValue, oField.FieldType)
                        End If
                        oField.SetValue(oInto, oValue)
                    End If
                Next i
                oObject = oInto
                ReadValue = oObject
        End Select

    End Function

End Module
