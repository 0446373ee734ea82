' Option Strict Off permits late binding, so calls such as GetRecordValue and SetRecordFirstName
' on items from the record lists can be resolved at run time. AmendRecord_Renamed offers one stat
' value to a record table: a team table, a conference table or the league table, each kept as a
' season list and a career list. It scans ranked slots 1 to 30 for the value's place. It then
' writes the player's name, team, value and the current season into slot 0. When a place was
' found, it passes that slot number to CascadeRecords for the same table.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DAO
Imports System.Math
Partial Public Class CEndSeason
#Region "Record Manipulation Methods"
    ''' <summary>
    ''' RecType picks season or career and TeamLevel picks team, conf or league; any other string
    ''' for either one leaves every table untouched. TeamNum is the key into the team or conference
    ''' list and is not used as a key at league level. PlayerNum must name an entry in PlayerList,
    ''' which supplies the name and, for conference and league records, the team.
    ''' </summary>
    Private Sub AmendRecord_Renamed(ByVal RecordKey As String, ByVal PlayerNum As Short, Optional ByVal TeamNum As Short = 0, Optional ByVal Value As Double = 0, Optional ByVal RecType As String = "career", Optional ByVal TeamLevel As String = "team")

        Dim RecordFound As Boolean
        Dim NewValue As Double

        ' RecordCurrentPosition stays 0 when no ranked slot holds a smaller value, and a 0 here
        ' means CascadeRecords is never called.
        Dim i, RecordCurrentPosition As Short

        NewValue = Value

        ' Each branch repeats the same three steps against its own table: find the place, fill
        ' slot 0, then cascade.
        If TeamLevel = "team" Then

            If RecType = "season" Then

                RecordFound = False
                RecordCurrentPosition = 0

                ' The strict less-than means larger values rank higher, and a tie ranks below the
                ' existing holder. For example, with slots 1 to 3 holding 30, 25 and 20, a new 25
                ' skips slots 1 and 2 and stops at slot 3, so RecordCurrentPosition is 3.
                For i = 1 To 30
                    If TeamSeasonRecordList.Item(CStr(TeamNum))(i).GetRecordValue(RecordKey) < NewValue Then
                        'FOUND INSERT POINT
                        RecordCurrentPosition = i
                        Exit For
                    End If
                Next i

                'LOAD CELL VALUES
                Dim PlayerHome As Short = 0
                Dim PlayerOpp As Short = 0
                ' Slot 0 is filled even when the value made no ranked slot, so after the call it
                ' always holds the last candidate offered for this RecordKey.
                With PlayerList.Item(CStr(PlayerNum))
                    TeamSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordFirstName(RecordKey, .GetFirstName())
                    TeamSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordLastName(RecordKey, .GetLastName())
                    ' Home and opponent are always written as 0, because an end-of-season total
                    ' belongs to no single game.
                    TeamSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordHome(RecordKey, PlayerHome)
                    TeamSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordOpp(RecordKey, PlayerOpp)
                    ' At team level the team column is the TeamNum argument itself, since the
                    ' table belongs to that team.
                    TeamSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordTeam(RecordKey, TeamNum)
                    TeamSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordValue(RecordKey, Value)
                End With
                ' The year comes from League.SeasonID and not from the player, so it marks the
                ' season being closed.
                TeamSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordYear(RecordKey, League.SeasonID)
                ' CascadeRecords gets the insert slot and reads the candidate from slot 0, which
                ' is why slot 0 is filled before this call.
                If RecordCurrentPosition > 0 Then
                    'CASCADE RECORDS TABLE
                    TeamSeasonRecordList.Item(CStr(TeamNum)).CascadeRecords(RecordKey, RecordCurrentPosition)
                End If


            ElseIf RecType = "career" Then

                RecordFound = False
                RecordCurrentPosition = 0

                ' This is the same scan against the team's career table, so the career and season
                ' rankings for one key are placed separately.
                For i = 1 To 30
                    If TeamCareerRecordList.Item(CStr(TeamNum))(i).GetRecordValue(RecordKey) < NewValue Then
                        'FOUND INSERT POINT
                        RecordCurrentPosition = i
                        Exit For
                    End If
                Next i

                'LOAD CELL VALUES
                Dim PlayerOpp As Short = 0
                Dim PlayerHome As Short = 0
                ' The career staging row is built the same way, again with the current SeasonID as
                ' its year.
                With PlayerList.Item(CStr(PlayerNum))
                    TeamCareerRecordList.Item(CStr(TeamNum))(0).SetRecordFirstName(RecordKey, .GetFirstName())
                    TeamCareerRecordList.Item(CStr(TeamNum))(0).SetRecordLastName(RecordKey, .GetLastName())
                    TeamCareerRecordList.Item(CStr(TeamNum))(0).SetRecordHome(RecordKey, PlayerHome)
                    TeamCareerRecordList.Item(CStr(TeamNum))(0).SetRecordOpp(RecordKey, PlayerOpp)
                    TeamCareerRecordList.Item(CStr(TeamNum))(0).SetRecordTeam(RecordKey, TeamNum)
                    TeamCareerRecordList.Item(CStr(TeamNum))(0).SetRecordValue(RecordKey, Value)
                End With
                TeamCareerRecordList.Item(CStr(TeamNum))(0).SetRecordYear(RecordKey, League.SeasonID)
                If RecordCurrentPosition > 0 Then
                    'CASCADE RECORDS TABLE
                    TeamCareerRecordList.Item(CStr(TeamNum)).CascadeRecords(RecordKey, RecordCurrentPosition)
                End If
            End If
        ElseIf TeamLevel = "conf" Then
            ' Here TeamNum is the key of the conference list, not a team, so the team column must
            ' come from elsewhere.
            If RecType = "season" Then

                RecordFound = False
                RecordCurrentPosition = 0

                For i = 1 To 30
                    If ConfSeasonRecordList.Item(CStr(TeamNum))(i).GetRecordValue(RecordKey) < NewValue Then
                        'FOUND INSERT POINT
                        RecordCurrentPosition = i
                        Exit For
                    End If
                Next i

                'LOAD CELL VALUES
                Dim PlayerHome As Short = 0
                Dim PlayerOpp As Short = 0
                With PlayerList.Item(CStr(PlayerNum))
                    ConfSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordFirstName(RecordKey, .GetFirstName())
                    ConfSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordLastName(RecordKey, .GetLastName())
                    ConfSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordHome(RecordKey, PlayerHome)
                    ConfSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordOpp(RecordKey, PlayerOpp)
                    ' The team column is the player's own TeamID, so a conference record still
                    ' shows which member team set it.
                    ConfSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordTeam(RecordKey, PlayerList.Item(PlayerNum).TeamID)
                    ConfSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordValue(RecordKey, Value)
                End With
                ConfSeasonRecordList.Item(CStr(TeamNum))(0).SetRecordYear(RecordKey, League.SeasonID)
                If RecordCurrentPosition > 0 Then
                    'CASCADE RECORDS TABLE
                    ConfSeasonRecordList.Item(CStr(TeamNum)).CascadeRecords(RecordKey, RecordCurrentPosition)
                End If

            ElseIf RecType = "career" Then

                RecordFound = False
                RecordCurrentPosition = 0

                For i = 1 To 30
                    ' The conference career table is scanned the same way, so its slots 1 to 30
                    ' must also be filled before the call.
                    If ConfCareerRecordList.Item(CStr(TeamNum))(i).GetRecordValue(RecordKey) < NewValue Then
                        'FOUND INSERT POINT
                        RecordCurrentPosition = i
                        Exit For
                    End If
                Next i

                'LOAD CELL VALUES
                Dim PlayerOpp As Short = 0
                Dim PlayerHome As Short = 0
                With PlayerList.Item(CStr(PlayerNum))
                    ConfCareerRecordList.Item(CStr(TeamNum))(0).SetRecordFirstName(RecordKey, .GetFirstName())
                    ConfCareerRecordList.Item(CStr(TeamNum))(0).SetRecordLastName(RecordKey, .GetLastName())
                    ConfCareerRecordList.Item(CStr(TeamNum))(0).SetRecordHome(RecordKey, PlayerHome)
                    ConfCareerRecordList.Item(CStr(TeamNum))(0).SetRecordOpp(RecordKey, PlayerOpp)
                    ' As with conference season records, the team is taken from the player and not
                    ' from TeamNum.
                    ConfCareerRecordList.Item(CStr(TeamNum))(0).SetRecordTeam(RecordKey, PlayerList.Item(PlayerNum).TeamID)
                    ConfCareerRecordList.Item(CStr(TeamNum))(0).SetRecordValue(RecordKey, Value)
                End With
                ConfCareerRecordList.Item(CStr(TeamNum))(0).SetRecordYear(RecordKey, League.SeasonID)
                If RecordCurrentPosition > 0 Then
                    'CASCADE RECORDS TABLE
                    ConfCareerRecordList.Item(CStr(TeamNum)).CascadeRecords(RecordKey, RecordCurrentPosition)
                End If
            End If
        ElseIf TeamLevel = "league" Then

            ' The league tables are single lists indexed directly by slot, so no key is needed and
            ' TeamNum is only reused below.
            If RecType = "season" Then

                RecordFound = False
                RecordCurrentPosition = 0

                For i = 1 To 30
                    If LeagueSeasonRecord.Item(i).GetRecordValue(RecordKey) < NewValue Then
                        'FOUND INSERT POINT
                        RecordCurrentPosition = i
                        Exit For
                    End If
                Next i
                ' TeamNum is overwritten with the player's team, so a caller can leave it at its
                ' default of 0 for league records.
                TeamNum = PlayerList.Item(PlayerNum).TeamID

                'LOAD CELL VALUES
                Dim PlayerHome As Short = 0
                Dim PlayerOpp As Short = 0
                With PlayerList.Item(CStr(PlayerNum))
                    LeagueSeasonRecord.Item(0).SetRecordFirstName(RecordKey, .GetFirstName())
                    LeagueSeasonRecord.Item(0).SetRecordLastName(RecordKey, .GetLastName())
                    LeagueSeasonRecord.Item(0).SetRecordHome(RecordKey, PlayerHome)
                    LeagueSeasonRecord.Item(0).SetRecordOpp(RecordKey, PlayerOpp)
                    LeagueSeasonRecord.Item(0).SetRecordTeam(RecordKey, TeamNum)
                    LeagueSeasonRecord.Item(0).SetRecordValue(RecordKey, Value)
                End With
                LeagueSeasonRecord.Item(0).SetRecordYear(RecordKey, League.SeasonID)
                ' LeagueSeasonRecord itself owns CascadeRecords, unlike the keyed team and
                ' conference lists.
                If RecordCurrentPosition > 0 Then
                    'CASCADE RECORDS TABLE
                    LeagueSeasonRecord.CascadeRecords(RecordKey, RecordCurrentPosition)
                End If

            ElseIf RecType = "career" Then

                RecordFound = False
                RecordCurrentPosition = 0

                For i = 1 To 30
                    If LeagueCareerRecord.Item(i).GetRecordValue(RecordKey) < NewValue Then
                        'FOUND INSERT POINT
                        RecordCurrentPosition = i
                        Exit For
                    End If
                Next i
                ' As in the season branch, the team column comes from the player and not from the
                ' argument.
                TeamNum = PlayerList.Item(PlayerNum).TeamID

                'LOAD CELL VALUES
                Dim PlayerOpp As Short = 0
                Dim PlayerHome As Short = 0
                With PlayerList.Item(CStr(PlayerNum))
                    LeagueCareerRecord.Item(0).SetRecordFirstName(RecordKey, .GetFirstName())
                    LeagueCareerRecord.Item(0).SetRecordLastName(RecordKey, .GetLastName())
                    LeagueCareerRecord.Item(0).SetRecordHome(RecordKey, PlayerHome)
                    LeagueCareerRecord.Item(0).SetRecordOpp(RecordKey, PlayerOpp)
                    LeagueCareerRecord.Item(0).SetRecordTeam(RecordKey, TeamNum)
                    LeagueCareerRecord.Item(0).SetRecordValue(RecordKey, Value)
                End With
                LeagueCareerRecord.Item(0).SetRecordYear(RecordKey, League.SeasonID)
                ' The cascade happens only when the value beat one of slots 1 to 30. Otherwise the
                ' new entry stays in slot 0 alone.
                If RecordCurrentPosition > 0 Then
                    'CASCADE RECORDS TABLE
                    LeagueCareerRecord.CascadeRecords(RecordKey, RecordCurrentPosition)
                End If
            End If

        End If

    End Sub
#End Region
End Class
