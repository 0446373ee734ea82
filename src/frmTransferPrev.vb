' Shows a two-page preview of transfer players, five per page, with each player's photo,
' biography, previous-season averages and up to five school names. ShowPage collects the form's
' runtime-added controls into arrays, fills them through UpdateScreen and then makes the form
' visible. The Next and Prev buttons change pageNumber and call UpdateScreen again, which re-reads
' the TransferPrev table on every call. Page 1 takes rows ranked 1 to 5 and page 2 takes rows
' ranked above 5, filling the five display slots in rank order.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmTransferPrev
	''' <summary>
	''' Current page, either 1 or 2; the navigation buttons are enabled so that it stays within that
	''' range.
	''' </summary>
	Dim pageNumber As Short
	Dim PlayerPictures() As PictureBox
	Dim PlayerNames() As Label
	Dim PlayerHeights() As Label
	Dim PlayerWeights() As Label
	Dim PlayerPositions() As Label
	Dim PlayerTowns() As Label
	Dim PPG() As Label
	Dim APG() As Label
    Dim RPG() As Label
    Dim BPG() As Label
	Dim SPG() As Label
	''' <summary>
	''' Flat array holding five school labels per player: player slot s uses indices s*5 through
	''' s*5+4.
	''' </summary>
	Dim SchoolNames() As Label
    ''' <summary>
    ''' Indices 1 to 5 hold the shown players' IDs, one above the matching control slot 0 to 4;
    ''' index 0 is never written here.
    ''' </summary>
    Dim PlayerIDs(5) As Short

    ''' <summary>
    ''' Must run before any page change, because UpdateScreen indexes these arrays and they stay
    ''' Nothing until this method fills them.
    ''' </summary>
    Public Sub ShowPage()
        'get arrays that were dynamically added at runtime
        PlayerPictures = CType(ControlArrayUtils.getControlArray(Me, "imgPlayer", ""), PictureBox())
        PlayerNames = CType(ControlArrayUtils.getControlArray(Me, "labPlayerName", ""), Label())
        PlayerHeights = CType(ControlArrayUtils.getControlArray(Me, "labHeight", ""), Label())
        PlayerWeights = CType(ControlArrayUtils.getControlArray(Me, "labWeight", ""), Label())
        PlayerPositions = CType(ControlArrayUtils.getControlArray(Me, "labPosition", ""), Label())
        PlayerTowns = CType(ControlArrayUtils.getControlArray(Me, "labHometown", ""), Label())
        PPG = CType(ControlArrayUtils.getControlArray(Me, "labPPG", ""), Label())
        APG = CType(ControlArrayUtils.getControlArray(Me, "labAPG", ""), Label())
        RPG = CType(ControlArrayUtils.getControlArray(Me, "labRPG", ""), Label())
        BPG = CType(ControlArrayUtils.getControlArray(Me, "labBPG", ""), Label())
        SPG = CType(ControlArrayUtils.getControlArray(Me, "labSPG", ""), Label())
        SchoolNames = CType(ControlArrayUtils.getControlArray(Me, "labSchool", ""), Label())

        ' Content is filled in while the form is still hidden, so it does not appear half drawn.
        UpdateScreen()

        Visible = True
    End Sub

    ''' <summary>
    ''' Starts hidden and on page 1; ShowPage makes the form visible.
    ''' </summary>
    Private Sub frmTransferPrev_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        MdiParent = frmBackground 'display photos on top of main window
        Visible = False
        ' Centers the form over the background window; for example, a width of 1000 against 600
        ' gives Int(400 / 2) = 200 added to the background's Left.
        Left = frmBackground.Left + Int((frmBackground.Width - Width) / 2d)
        Top = frmBackground.Top + Int((frmBackground.Height - Height) / 2d)
        pageNumber = 1
    End Sub

    Private Sub butNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butNext.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' No upper bound check here, because UpdateScreen disables Next on page 2.
        pageNumber = pageNumber + 1
        UpdateScreen()
    End Sub

    Private Sub butPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butPrev.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Prev is disabled on page 1, so this cannot go below 1.
        pageNumber = pageNumber - 1
        UpdateScreen()
    End Sub

    ''' <summary>
    ''' Clears all five slots, refills them for the current page when the date check passes, and
    ''' then sets which navigation buttons are enabled.
    ''' </summary>
    Private Sub UpdateScreen()
        Dim i As Short
        Dim stathold As Short
        Dim recStats As DAO.Recordset
        Dim recLast As DAO.Recordset
        Dim commish As DAO.Database
        Dim saveDB As DAO.Database

        ' Every ID is reset, so a page with fewer than five qualifying rows keeps no IDs left over
        ' from the other page.
        For i = 1 To 5
            PlayerIDs(i) = 0
        Next i

        For i = 0 To 4
            ' Disposing the old image releases the photo file, which Image.FromFile keeps open
            ' until the image is disposed.
            If Not PlayerPictures(i).Image Is Nothing Then PlayerPictures(i).Image.Dispose()
            PlayerPictures(i).Image = Nothing
            PlayerNames(i).Text = ""
            PlayerHeights(i).Text = ""
            PlayerWeights(i).Text = ""
            PlayerPositions(i).Text = ""
            PlayerTowns(i).Text = ""
            ' Blanks the five school labels for slot i; for example, slot 2 covers indices 10 to
            ' 14.
            SchoolNames(i * 5 + 0).Text = ""
            SchoolNames(i * 5 + 1).Text = ""
            SchoolNames(i * 5 + 2).Text = ""
            SchoolNames(i * 5 + 3).Text = ""
            SchoolNames(i * 5 + 4).Text = ""
            PPG(i).Text = ""
            APG(i).Text = ""
            RPG(i).Text = ""
            BPG(i).Text = ""
            SPG(i).Text = ""
        Next i

        'show previous season stats if season is just starting
        If League.GameDate <= 56 Then
            ' Starts at -1 so that the first matching row increments it to slot 0.
            stathold = -1
            ' The Finally block closes whichever databases were opened, even when a lookup throws,
            ' and the exception still propagates.
            Try
            commish = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\commish.coa", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
            saveDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
            ' Both branches run the same query and differ only in the Rank filter that selects
            ' this page's rows.
            If pageNumber = 1 Then
                recStats = commish.OpenRecordset("SELECT * FROM TransferPrev ORDER BY Rank")
                Do Until recStats.EOF
                    ' Because rows come sorted by Rank, slot 0 gets the lowest rank on this page,
                    ' slot 1 the next, and so on.
                    If recStats.Fields("Rank").Value <= 5 Then
                        stathold = stathold + 1
                        Dim player As clsPlayer
                        ' The TransferPrev PlayerID is used as the key into PlayerList, while
                        ' previous-season stats are looked up by the player's UniquePID.
                        player = PlayerList.Item(recStats.Fields("PlayerID").Value)
                        PlayerIDs(stathold + 1) = player.PlayerID
                        ' A missing photo file leaves the slot without an image rather than
                        ' raising an error.
                        If fileExists(League.GetPhotoPath & player.GetPhoto) Then
                            PlayerPictures(stathold).Image = Image.FromFile(League.GetPhotoPath & player.GetPhoto)
                        Else
                            PlayerPictures(stathold).Image = Nothing
                        End If
                        ' A positive TransferFrom adds the former school's name in parentheses; 0
                        ' or less shows the plain name.
                        If recStats.Fields("TransferFrom").Value > 0 Then
                            PlayerNames(stathold).Text = player.GetFirstName & " " & player.GetLastName & " (" & TeamList.Item(recStats.Fields("TransferFrom").Value).GetSchoolName & ")"
                        Else
                            PlayerNames(stathold).Text = player.GetFirstName & " " & player.GetLastName
                        End If
                        PlayerHeights(stathold).Text = player.GetDisplayHeight
                        PlayerWeights(stathold).Text = CStr(player.Weight) & " lbs"
                        PlayerPositions(stathold).Text = ConvertPosition(player.Position)
                        PlayerTowns(stathold).Text = player.GetHomeTown & ", " & player.GetHomeState
                        'get previous season stats
                        recLast = saveDB.OpenRecordset("SELECT * FROM LastSeason Where PlayerID = " & player.UniquePID)
                        ' Each average is shown with one decimal place, so 12.36 displays as
                        ' "12.4".
                        PPG(stathold).Text = Format(recLast.Fields("PPG").Value, "0.0")
                        APG(stathold).Text = Format(recLast.Fields("APG").Value, "0.0")
                        RPG(stathold).Text = Format(recLast.Fields("RPG").Value, "0.0")
                        BPG(stathold).Text = Format(recLast.Fields("BPG").Value, "0.0")
                        SPG(stathold).Text = Format(recLast.Fields("SPG").Value, "0.0")
                        recLast.Close()
                        ' Each positive School ID becomes a name in its own label; for example,
                        ' School4 for the third slot (stathold 2) goes to index 2*5+3 = 13, and
                        ' zero leaves it blank.
                        If recStats.Fields("School1").Value > 0 Then
                            SchoolNames(stathold * 5 + 0).Text = TeamList.Item(recStats.Fields("School1").Value).GetSchoolName
                        Else
                            SchoolNames(stathold * 5 + 0).Text = ""
                        End If
                        If recStats.Fields("School2").Value > 0 Then
                            SchoolNames(stathold * 5 + 1).Text = TeamList.Item(recStats.Fields("School2").Value).GetSchoolName
                        Else
                            SchoolNames(stathold * 5 + 1).Text = ""
                        End If
                        If recStats.Fields("School3").Value > 0 Then
                            SchoolNames(stathold * 5 + 2).Text = TeamList.Item(recStats.Fields("School3").Value).GetSchoolName
                        Else
                            SchoolNames(stathold * 5 + 2).Text = ""
                        End If
                        If recStats.Fields("School4").Value > 0 Then
                            SchoolNames(stathold * 5 + 3).Text = TeamList.Item(recStats.Fields("School4").Value).GetSchoolName
                        Else
                            SchoolNames(stathold * 5 + 3).Text = ""
                        End If
                        If recStats.Fields("School5").Value > 0 Then
                            SchoolNames(stathold * 5 + 4).Text = TeamList.Item(recStats.Fields("School5").Value).GetSchoolName
                        Else
                            SchoolNames(stathold * 5 + 4).Text = ""
                        End If
                        player = Nothing
                    End If
                    recStats.MoveNext()
                Loop
                recStats.Close()
            Else
                recStats = commish.OpenRecordset("SELECT * FROM TransferPrev ORDER BY Rank")
                Do Until recStats.EOF
                    ' Page 2 shows the rows ranked above 5, again in ascending rank order starting
                    ' at slot 0.
                    If recStats.Fields("Rank").Value > 5 Then
                        stathold = stathold + 1
                        Dim player As clsPlayer
                        player = PlayerList.Item(recStats.Fields("PlayerID").Value)
                        PlayerIDs(stathold + 1) = player.PlayerID
                        If fileExists(League.GetPhotoPath & player.GetPhoto) Then
                            PlayerPictures(stathold).Image = Image.FromFile(League.GetPhotoPath & player.GetPhoto)
                        Else
                            PlayerPictures(stathold).Image = Nothing
                        End If
                        If recStats.Fields("TransferFrom").Value > 0 Then
                            PlayerNames(stathold).Text = player.GetFirstName & " " & player.GetLastName & " (" & TeamList.Item(recStats.Fields("TransferFrom").Value).GetSchoolName & ")"
                        Else
                            PlayerNames(stathold).Text = player.GetFirstName & " " & player.GetLastName
                        End If
                        PlayerHeights(stathold).Text = player.GetDisplayHeight
                        PlayerWeights(stathold).Text = CStr(player.Weight) & " lbs"
                        PlayerPositions(stathold).Text = ConvertPosition(player.Position)
                        PlayerTowns(stathold).Text = player.GetHomeTown & ", " & player.GetHomeState
                        'get previous season stats
                        recLast = saveDB.OpenRecordset("SELECT * FROM LastSeason Where PlayerID = " & player.UniquePID)
                        PPG(stathold).Text = Format(recLast.Fields("PPG").Value, "0.0")
                        APG(stathold).Text = Format(recLast.Fields("APG").Value, "0.0")
                        RPG(stathold).Text = Format(recLast.Fields("RPG").Value, "0.0")
                        BPG(stathold).Text = Format(recLast.Fields("BPG").Value, "0.0")
                        SPG(stathold).Text = Format(recLast.Fields("SPG").Value, "0.0")
                        recLast.Close()
                        If recStats.Fields("School1").Value > 0 Then
                            SchoolNames(stathold * 5 + 0).Text = TeamList.Item(recStats.Fields("School1").Value).GetSchoolName
                        Else
                            SchoolNames(stathold * 5 + 0).Text = ""
                        End If
                        If recStats.Fields("School2").Value > 0 Then
                            SchoolNames(stathold * 5 + 1).Text = TeamList.Item(recStats.Fields("School2").Value).GetSchoolName
                        Else
                            SchoolNames(stathold * 5 + 1).Text = ""
                        End If
                        If recStats.Fields("School3").Value > 0 Then
                            SchoolNames(stathold * 5 + 2).Text = TeamList.Item(recStats.Fields("School3").Value).GetSchoolName
                        Else
                            SchoolNames(stathold * 5 + 2).Text = ""
                        End If
                        If recStats.Fields("School4").Value > 0 Then
                            SchoolNames(stathold * 5 + 3).Text = TeamList.Item(recStats.Fields("School4").Value).GetSchoolName
                        Else
                            SchoolNames(stathold * 5 + 3).Text = ""
                        End If
                        If recStats.Fields("School5").Value > 0 Then
                            SchoolNames(stathold * 5 + 4).Text = TeamList.Item(recStats.Fields("School5").Value).GetSchoolName
                        Else
                            SchoolNames(stathold * 5 + 4).Text = ""
                        End If
                        player = Nothing
                    End If
                    recStats.MoveNext()
                Loop
                recStats.Close()
            End If
            Finally
                ' The databases are closed only after both record loops have ended, because each
                ' loop reads player stats from saveDB as it goes.
                If Not commish Is Nothing Then commish.Close()
                If Not saveDB Is Nothing Then saveDB.Close()
            End Try
        End If

        ' When the date check fails, the slots stay blank, but the buttons are still updated so
        ' that navigation between the two pages keeps working.
        If pageNumber = 1 Then
            butPrev.Enabled = False
        Else
            butPrev.Enabled = True
        End If

        ' Page 2 is the last page, so Next is turned off there.
        If pageNumber = 2 Then
            butNext.Enabled = False
        Else
            butNext.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Plays the same interface beep as the navigation buttons before closing the form.
    ''' </summary>
    Private Sub butClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butClose.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub
End Class
