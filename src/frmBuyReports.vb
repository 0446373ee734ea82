Public Class frmBuyReports

    Private bAllowBuy As Boolean
    Private bAllowSale As Boolean
    Private iLastReportClicked As Short
    Private bLoaded As Boolean

    'control arrays
    Private chkReport() As CheckBox

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        'need to clear SActiveForm to avoid endless loop with resize event
        sActiveForm = ""

        ' This stays False until the end of load so Resize events raised by the MdiParent and Dock
        ' changes skip ArrangeForm. ArrangeForm is then called once explicitly.
        bLoaded = False

        ' Export is offered only in multiplayer leagues.
        If League.IsMPLeague Then
            butExport.Enabled = True
        Else
            butExport.Enabled = False
        End If

        ' The loops below assume this array has an entry at every index from 1 to 12.
        chkReport = ControlArrayUtils.getControlArray(Me, "chkReport", "")

        Dim i As Short
        For i = 1 To 12
            AddHandler chkReport(i).Click, AddressOf Me.chkReport_Click
        Next i

        'set header/logo position
        imgTeamLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgTeamLogo.Location))
        imgTeamLogo.Parent = imgHeader
        labBudget.Location = imgHeader.PointToClient(Me.PointToScreen(labBudget.Location))
        labBudget.Parent = imgHeader
        labTeamName.Location = imgHeader.PointToClient(Me.PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeader

        'get logo and current budget
        Call SetUpTeamData()

        MdiParent = My.Forms.frmBackground
        Dock = DockStyle.Fill

        'position everything to window size
        'resize bar positions
        Call ArrangeForm()

        bLoaded = True

    End Sub

    Private Sub Form_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If bLoaded Then
            Call ArrangeForm()
        End If
    End Sub

    'sets the positions and sizes of all the objects in the window
    Private Sub ArrangeForm()

        'set header bar width
        imgHeader.Width = Width

        'position for the rows
        'is it realistic that no matter the number of rows the diff between
        'the top of the first row and the top of the second must be 1 less
        'than the height of the row?
        With PictureBox0
            ' Each row top is 263 plus a step of 0.165 of the space below the header. With Height
            ' 700 the step is 0.165 * 438 = 72.27, so the second row starts at 335.
            .Top = 263 + 0 * (Height - 262)
        End With

        With PictureBox3
            .Top = 263 + 0.165 * (Height - 262)
        End With

        With PictureBox6
            .Top = 263 + 0.33 * (Height - 262)
        End With

        With PictureBox9
            .Top = 263 + 0.495 * (Height - 262)
        End With

        With PictureBox12
            .Top = 263 + 0.66 * (Height - 262)
        End With

        With PictureBox15
            .Top = 263 + 0.825 * (Height - 262)
        End With

        'set width of each of these panels
        'the size is actually 1014
        'align this with left edge of the header
        PictureBox0.Width = Width
        PictureBox3.Width = Width
        PictureBox6.Width = Width
        PictureBox9.Width = Width
        PictureBox12.Width = Width
        PictureBox15.Width = Width

        'figure out the necessary height for each of these panels
        'assuming 6 panels, total height (minus borders and title)
        'should divide evenly into 6 files
        PictureBox0.Height = PictureBox3.Top - PictureBox0.Top - 1
        PictureBox3.Height = PictureBox0.Height
        PictureBox6.Height = PictureBox0.Height
        PictureBox9.Height = PictureBox0.Height
        PictureBox12.Height = PictureBox0.Height
        PictureBox15.Height = PictureBox0.Height

        'align the width of these banners with the edge of the background
        'actually 1014 wide
        PictureBox1.Width = Width
        PictureBox4.Width = Width
        PictureBox7.Width = Width
        PictureBox10.Width = Width
        PictureBox13.Width = Width
        PictureBox16.Width = Width

        ' This centres the 55 pixel banner in its row, using Int to round down. With a row height
        ' of 71 the offset is Int(16 / 2) = 8.
        PictureBox1.Top = PictureBox0.Top + Int((PictureBox0.Height - 55) / 2)
        PictureBox4.Top = PictureBox3.Top + Int((PictureBox3.Height - 55) / 2)
        PictureBox7.Top = PictureBox6.Top + Int((PictureBox6.Height - 55) / 2)
        PictureBox10.Top = PictureBox9.Top + Int((PictureBox9.Height - 55) / 2)
        PictureBox13.Top = PictureBox12.Top + Int((PictureBox12.Height - 55) / 2)
        PictureBox16.Top = PictureBox15.Top + Int((PictureBox15.Height - 55) / 2)

        PictureBox2.Top = PictureBox1.Top
        ' The 1014 pixel wide image is right-aligned to the form's right edge.
        PictureBox2.Left = Width - 1014
        PictureBox5.Top = PictureBox4.Top
        PictureBox5.Left = Width - 1014
        PictureBox8.Top = PictureBox7.Top
        PictureBox8.Left = Width - 1014
        PictureBox11.Top = PictureBox10.Top
        PictureBox11.Left = Width - 1014
        PictureBox14.Top = PictureBox13.Top
        PictureBox14.Left = Width - 1014
        PictureBox17.Top = PictureBox16.Top
        PictureBox17.Left = Width - 1014

        ' Each row holds one pair: the top box (8 below the banner) is index N and the bottom box
        ' (31 below) is index N+6.
        chkReport(6).Top = PictureBox1.Top + 8
        chkReport(12).Top = PictureBox1.Top + 31
        chkReport(1).Top = PictureBox4.Top + 8
        chkReport(7).Top = PictureBox4.Top + 31
        chkReport(2).Top = PictureBox7.Top + 8
        chkReport(8).Top = PictureBox7.Top + 31
        chkReport(3).Top = PictureBox10.Top + 8
        chkReport(9).Top = PictureBox10.Top + 31
        chkReport(4).Top = PictureBox13.Top + 8
        chkReport(10).Top = PictureBox13.Top + 31
        chkReport(5).Top = PictureBox16.Top + 8
        chkReport(11).Top = PictureBox16.Top + 31

        'now make all these child objects
        PictureBox1.Location = PictureBox0.PointToClient(Me.PointToScreen(PictureBox1.Location))
        PictureBox1.Parent = PictureBox0
        PictureBox2.Location = PictureBox1.PointToClient(Me.PointToScreen(PictureBox2.Location))
        PictureBox2.Parent = PictureBox1

        PictureBox4.Location = PictureBox3.PointToClient(Me.PointToScreen(PictureBox4.Location))
        PictureBox4.Parent = PictureBox3
        PictureBox5.Location = PictureBox4.PointToClient(Me.PointToScreen(PictureBox5.Location))
        PictureBox5.Parent = PictureBox4

        PictureBox7.Location = PictureBox6.PointToClient(Me.PointToScreen(PictureBox7.Location))
        PictureBox7.Parent = PictureBox6
        PictureBox8.Location = PictureBox7.PointToClient(Me.PointToScreen(PictureBox8.Location))
        PictureBox8.Parent = PictureBox7

        PictureBox10.Location = PictureBox9.PointToClient(Me.PointToScreen(PictureBox10.Location))
        PictureBox10.Parent = PictureBox9
        PictureBox11.Location = PictureBox10.PointToClient(Me.PointToScreen(PictureBox11.Location))
        PictureBox11.Parent = PictureBox10

        PictureBox13.Location = PictureBox12.PointToClient(Me.PointToScreen(PictureBox13.Location))
        PictureBox13.Parent = PictureBox12
        PictureBox14.Location = PictureBox13.PointToClient(Me.PointToScreen(PictureBox14.Location))
        PictureBox14.Parent = PictureBox13

        PictureBox16.Location = PictureBox15.PointToClient(Me.PointToScreen(PictureBox16.Location))
        PictureBox16.Parent = PictureBox15
        PictureBox17.Location = PictureBox16.PointToClient(Me.PointToScreen(PictureBox17.Location))
        PictureBox17.Parent = PictureBox16

        'make certain always in front
        BringToFront()

    End Sub

    Private Sub chkReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim index As Short
        Dim i As Short
        For i = 1 To 12
            If chkReport(i).Name = eventSender.name Then
                index = i
            End If
        Next i

        iLastReportClicked = index

        'which is being clicked?  Need to make its opposite
        'unchecked (read:padlock)
        If index <= 6 Then
            ' Report N (1 to 6) and report N+6 are a pair and only one may stay checked. Clearing
            ' the partner here, before the total is added up, means a swap within a pair is
            ' charged for one report, not both.
            If chkReport(index).Checked And chkReport(index + 6).Checked Then
                chkReport(index + 6).Checked = False
            End If
        Else
            If chkReport(index).Checked And chkReport(index - 6).Checked Then
                chkReport(index - 6).Checked = False
            End If
        End If

        Call UpdateReportsThisTeam()

    End Sub

    Private Sub butExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butExport.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Call CreateReportsBinary()

        Me.Close()

    End Sub

    Private Sub SetUpTeamData()
        If League.TeamLoaded > 0 Then
            If fileExists(League.GetLogoPath() & TeamList.Item(League.TeamLoaded).GetLogoPath()) Then
                imgTeamLogo.Image = Image.FromFile(League.GetLogoPath() & TeamList.Item(League.TeamLoaded).GetLogoPath())
            Else
                imgTeamLogo.Image = Nothing
            End If
            labTeamName.Text = TeamList.Item(League.TeamLoaded).GetSchoolName() _
                & " " & TeamList.Item(League.TeamLoaded).GetMascotName()
            ' The "0,000" format gives 1234567 as "1,234,567" but pads 500 to "0,500".
            labBudget.Text = "$" & Format(TeamList.Item(League.TeamLoaded).CurrentBudget, "0,000")
        Else
            imgTeamLogo.Image = Nothing
            labTeamName.Text = ""
            labBudget.Text = ""
            Dim i As Short
            For i = 1 To 12
                ' With no team loaded the boxes are disabled, so UpdateReportsThisTeam, which
                ' looks up TeamList by TeamLoaded, is never reached from a click.
                chkReport(i).Enabled = False
            Next i
        End If
    End Sub

    Private Sub UpdateReportsThisTeam()
        'what amount can we not switch to?
        '30,000 buys one; 80,000 buys the other two
        'toggle same category of reports: player ratings, 2o homes, 2o pts
        'also team analysis
        'and coach info

        Dim i As Short
        Dim cost As Integer
        Dim tot As Integer = 0
        ' Costs by index: 1 to 5 cost 30,000, 6 costs 80,000, 7 to 11 cost 5,000, 12 costs 10,000.
        ' For example, checking 1, 6 and 12 gives 30,000 + 80,000 + 10,000 = 120,000.
        For i = 1 To 12
            If chkReport(i).Checked Then
                If i <= 5 Then
                    cost = 30000
                ElseIf i = 6 Then
                    cost = 80000
                ElseIf i <= 11 Then
                    cost = 5000
                ElseIf i = 12 Then
                    cost = 10000
                End If
                tot = tot + cost
            End If

        Next i

        If tot > TeamList.Item(League.TeamLoaded).CurrentBudget Then
            bAllowBuy = False
            Call MsgBox("You cannot spend more than your budget!")
            ' Setting Checked in code does not raise Click, so this does not re-enter
            ' chkReport_Click. The stored reports below are left as they were.
            chkReport(iLastReportClicked).Checked = False
        Else
            ' All 12 flags are rewritten on every accepted click, so the team's record always
            ' matches the checkboxes.
            For i = 1 To 12
                If chkReport(i).Checked Then
                    TeamList.Item(League.TeamLoaded).SetRecReport(True, i)
                Else
                    TeamList.Item(League.TeamLoaded).SetRecReport(False, i)
                End If
            Next i
        End If

    End Sub

End Class
