' Decides whether a jersey number is free on a team. JerseyCheck loads that team's retired numbers
' from the RetiredJerseys table of the working save into a module-level array. It returns False if
' a rostered player or a retired entry already holds the number. InitialJerseyCheck checks only
' the roster and skips the player passed in, so a player's own number counts as free.
Imports DAO

Module modJerseyCheck
    Dim DBTemp As DAO.Database
    Dim RSTemp As DAO.Recordset
    Dim RetiredJersey(100) As Short
    Dim RetiredCount As Short

    Public Function JerseyCheck(ByVal iTeam As Short, ByVal iJersey As Short) As Boolean
        Dim bReturned As Boolean
        Dim i As Short

        bReturned = True

        For i = 1 To 100
            ' The array is shared module state, so resetting it to -1 clears the previous call's
            ' numbers; unused slots then match only a jersey of -1.
            RetiredJersey(i) = -1
        Next i

        RetiredCount = 0
        ' The two True arguments open the file exclusively and read-only; the whole table is
        ' scanned and rows are filtered by TeamID in code.
        DBTemp = modGlobal.DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
        RSTemp = DBTemp.OpenRecordset("RetiredJerseys")
        Do While Not RSTemp.EOF
            If RSTemp.Fields("TeamID").Value = iTeam Then
                RetiredCount = RetiredCount + 1
                RetiredJersey(RetiredCount) = RSTemp.Fields("JerseyNumber").Value
            End If
            RSTemp.MoveNext()
        Loop
        RSTemp.Close()
        DBTemp.Close()

        'Check team for same jersey #
        For i = 1 To TeamList(iTeam).NumPlayers
            If PlayerList(TeamList(iTeam).GetCurrentPlayers(i)).JerseyNum = iJersey Then
                bReturned = False
            End If
        Next i

        'Check retired jerseys
        For i = 1 To 100
            If RetiredJersey(i) = iJersey Then
                bReturned = False
            End If
        Next i

        JerseyCheck = bReturned
    End Function

    Public Function InitialJerseyCheck(ByVal iTeam As Short, ByVal iJersey As Short, ByVal iPlayer As Short) As Boolean
        Dim bReturned As Boolean
        Dim x As Short

        bReturned = True

        'Check team for same jersey #
        For x = 1 To TeamList(iTeam).NumPlayers
            If PlayerList(TeamList(iTeam).GetCurrentPlayers(x)).JerseyNum = iJersey And PlayerList(TeamList(iTeam).GetCurrentPlayers(x)).PlayerID <> iPlayer Then
                bReturned = False
            End If
        Next x

        InitialJerseyCheck = bReturned
    End Function

End Module
