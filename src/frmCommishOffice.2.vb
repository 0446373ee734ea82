' Runs the commissioner's office screen: the Load handler moves controls into their panels, fills
' the option combos with value/description pairs, lists the human coaches sorted by name, binds an
' email table to a grid, lays the form out and then loads the loaded coach's emails from the
' commish.coa DAO database. EmailRow (a 0-based grid row) and EmailID (the hidden ID column) are
' shared by every email handler, so navigation, clicks and deletes must set both before showing or
' acting on a message. The Loaded flag keeps the Resize handler from running ChangeSize until Load
' has finished its first layout. The action buttons either settle the board requests or skip
' sessions, mark the email's ActionTaken and then rebuild the list.
Imports DAO

Partial Public Class frmCommishOffice
    Inherits LoadOnceForm

    Friend WithEvents txtDevPlayers_POT As System.Windows.Forms.TextBox
    Friend WithEvents txtRecruit_POT As System.Windows.Forms.TextBox
    Friend WithEvents txtEvalPot_POT As System.Windows.Forms.TextBox
    Friend WithEvents txtEvalDef_POT As System.Windows.Forms.TextBox
    Friend WithEvents txtEvalOff_POT As System.Windows.Forms.TextBox
    Friend WithEvents txtDevPlayers As System.Windows.Forms.TextBox
    Friend WithEvents txtRecruit As System.Windows.Forms.TextBox
    Friend WithEvents txtEvalDef As System.Windows.Forms.TextBox
    Friend WithEvents txtEvalPot As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Sits between the Email table and EmailGrid; Load binds it, and the grid's row order follows
    ''' the table's row order through it.
    ''' </summary>
    Friend WithEvents EmailGridSource As System.Windows.Forms.BindingSource

    Private Sub frmCommishOffice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim lCount1 As Short
        Dim I As Integer
        Dim nCount As Short
        Dim TCoach() As String
        Dim nID() As Short
        Dim sTemp As String
        Dim sTemp2 As Short
        ' ReDim takes an inclusive upper bound, so each array has CoachList.Count + 1 slots; slot
        ' 0 stays unused because the coaches are stored from index 1.
        ReDim TCoach(CoachList.Count)
        ReDim nID(CoachList.Count)
        sActiveForm = ""
        ' Kept False until the first ChangeSize has run, so a Resize raised during setup does no
        ' layout.
        Loaded = False

        ' PointToScreen here is the form's, so this works only while the control still sits
        ' directly on the form; the point is turned into panel coordinates before Parent changes,
        ' and the control keeps the same spot on screen.
        butDownload.Location = picAssnMgmt.PointToClient(PointToScreen(butDownload.Location))
        butDownload.Parent = picAssnMgmt
        butImport.Location = picAssnMgmt.PointToClient(PointToScreen(butImport.Location))
        butImport.Parent = picAssnMgmt
        butHTML.Location = picAssnMgmt.PointToClient(PointToScreen(butHTML.Location))
        butHTML.Parent = picAssnMgmt
        chkBoxScore0.Location = picAssnMgmt.PointToClient(PointToScreen(chkBoxScore0.Location))
        chkBoxScore0.Parent = picAssnMgmt
        chkBoxScore1.Location = picAssnMgmt.PointToClient(PointToScreen(chkBoxScore1.Location))
        chkBoxScore1.Parent = picAssnMgmt
        chkBoxScore2.Location = picAssnMgmt.PointToClient(PointToScreen(chkBoxScore2.Location))
        chkBoxScore2.Parent = picAssnMgmt
        chkIndiv.Location = picAssnMgmt.PointToClient(PointToScreen(chkIndiv.Location))
        chkIndiv.Parent = picAssnMgmt
        chkHumanOnly.Location = picAssnMgmt.PointToClient(PointToScreen(chkHumanOnly.Location))
        chkHumanOnly.Parent = picAssnMgmt

        'Set position and parent of database options control array
        butExportDB.Location = picDBOptions.PointToClient(PointToScreen(butExportDB.Location))
        butExportDB.Parent = picDBOptions
        butImportDB.Location = picDBOptions.PointToClient(PointToScreen(butImportDB.Location))
        butImportDB.Parent = picDBOptions

        'Set position and parent of human coaches control array
        butAddCoach.Location = picHuman.PointToClient(PointToScreen(butAddCoach.Location))
        butAddCoach.Parent = picHuman
        cmbCoaches.Location = picHuman.PointToClient(PointToScreen(cmbCoaches.Location))
        cmbCoaches.Parent = picHuman
        txtPassword.Location = picHuman.PointToClient(PointToScreen(txtPassword.Location))
        txtPassword.Parent = picHuman
        cmbChangeTeams.Location = picHuman.PointToClient(PointToScreen(cmbChangeTeams.Location))
        cmbChangeTeams.Parent = picHuman
        chkChangeTeam.Location = picHuman.PointToClient(PointToScreen(chkChangeTeam.Location))
        chkChangeTeam.Parent = picHuman
        chkRemove.Location = picHuman.PointToClient(PointToScreen(chkRemove.Location))
        chkRemove.Parent = picHuman
        butSave.Location = picHuman.PointToClient(PointToScreen(butSave.Location))
        butSave.Parent = picHuman

        ' The three action buttons are fetched from fraEmail as an array indexed 1 to 3, and they
        ' have no Handles clause, so their Click is wired here by hand.
        butAction = ControlArrayUtils.getControlArrayPanel(Me, fraEmail, "butAction", "")
        For lCount1 = 1 To 3
            AddHandler butAction(lCount1).Click, AddressOf butAction_Click
        Next lCount1

        ' The add-coach button is enabled only when League.IsMPLeague is true.
        If League.IsMPLeague Then
            butAddCoach.Enabled = True
        Else
            butAddCoach.Enabled = False
        End If

        txtCommishPW.Text = League.GetLeaguePassword()
        txtFTPPassword.Text = League.GetFTPPassword()
        txtFTPSite.Text = League.GetFTPSite()
        txtFTPUser.Text = League.GetFTPUser()

        'Fill ambition, etc combos
        'Set DS to nothing before clearing list
        ambDict.Clear()
        ' A combo with a DataSource throws if its Items collection is changed, so the binding is
        ' dropped before Items.Clear and set again after the list is rebuilt.
        cmbAmbition.DataSource = Nothing
        cmbAmbition.Items.Clear()
        ' The values run from 5 down to 1, so the highest choice shows first while SelectedValue
        ' still gives the number.
        ambDict.Add(New ValueDescriptionPair(5, "Very High"))
        ambDict.Add(New ValueDescriptionPair(4, "High"))
        ambDict.Add(New ValueDescriptionPair(3, "Average"))
        ambDict.Add(New ValueDescriptionPair(2, "Low"))
        ambDict.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbAmbition
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ambDict
        End With

        'Set DS to nothing before clearing list
        acadDict.Clear()
        cmbAcademics.DataSource = Nothing
        cmbAcademics.Items.Clear()
        acadDict.Add(New ValueDescriptionPair(5, "Very High"))
        acadDict.Add(New ValueDescriptionPair(4, "High"))
        acadDict.Add(New ValueDescriptionPair(3, "Average"))
        acadDict.Add(New ValueDescriptionPair(2, "Low"))
        acadDict.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbAcademics
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = acadDict
        End With

        'Set DS to nothing before clearing list
        discDict.Clear()
        cmbDiscipline.DataSource = Nothing
        cmbDiscipline.Items.Clear()
        discDict.Add(New ValueDescriptionPair(5, "Very High"))
        discDict.Add(New ValueDescriptionPair(4, "High"))
        discDict.Add(New ValueDescriptionPair(3, "Average"))
        discDict.Add(New ValueDescriptionPair(2, "Low"))
        discDict.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbDiscipline
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = discDict
        End With

        'Set DS to nothing before clearing list
        integDict.Clear()
        cmbIntegrity.DataSource = Nothing
        cmbIntegrity.Items.Clear()
        integDict.Add(New ValueDescriptionPair(5, "Very High"))
        integDict.Add(New ValueDescriptionPair(4, "High"))
        integDict.Add(New ValueDescriptionPair(3, "Average"))
        integDict.Add(New ValueDescriptionPair(2, "Low"))
        integDict.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbIntegrity
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = integDict
        End With

        'Set DS to nothing before clearing list
        tempDict.Clear()
        cmbTemper.DataSource = Nothing
        cmbTemper.Items.Clear()
        ' Unlike the other four scales, temper runs 1 to 10 ascending, and only three entries
        ' carry a label.
        tempDict.Add(New ValueDescriptionPair(1, "(1) Relaxed"))
        tempDict.Add(New ValueDescriptionPair(2, "(2)"))
        tempDict.Add(New ValueDescriptionPair(3, "(3)"))
        tempDict.Add(New ValueDescriptionPair(4, "(4)"))
        tempDict.Add(New ValueDescriptionPair(5, "(5) Balanced"))
        tempDict.Add(New ValueDescriptionPair(6, "(6)"))
        tempDict.Add(New ValueDescriptionPair(7, "(7)"))
        tempDict.Add(New ValueDescriptionPair(8, "(8)"))
        tempDict.Add(New ValueDescriptionPair(9, "(9)"))
        tempDict.Add(New ValueDescriptionPair(10, "(10) Extreme"))
        With cmbTemper
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = tempDict
        End With

        'Player options combos
        'Set DS to nothing before clearing list
        planDict.Clear()
        ' The model and potential combos hold the same seven pairs but each is bound to its own
        ' list, so choosing in one does not move the selection of the other.
        cmbModel.DataSource = Nothing
        cmbModel.Items.Clear()
        planDict.Add(New ValueDescriptionPair(150, "rookie"))
        planDict.Add(New ValueDescriptionPair(200, "amateur"))
        planDict.Add(New ValueDescriptionPair(275, "average"))
        planDict.Add(New ValueDescriptionPair(325, "pro"))
        planDict.Add(New ValueDescriptionPair(375, "veteran"))
        planDict.Add(New ValueDescriptionPair(425, "elite"))
        planDict.Add(New ValueDescriptionPair(500, "custom"))
        With cmbModel
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = planDict
        End With
        'Set DS to nothing before clearing list
        pot1Dict.Clear()
        cmbPotential.DataSource = Nothing
        cmbPotential.Items.Clear()
        pot1Dict.Add(New ValueDescriptionPair(150, "rookie"))
        pot1Dict.Add(New ValueDescriptionPair(200, "amateur"))
        pot1Dict.Add(New ValueDescriptionPair(275, "average"))
        pot1Dict.Add(New ValueDescriptionPair(325, "pro"))
        pot1Dict.Add(New ValueDescriptionPair(375, "veteran"))
        pot1Dict.Add(New ValueDescriptionPair(425, "elite"))
        pot1Dict.Add(New ValueDescriptionPair(500, "custom"))
        With cmbPotential
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = pot1Dict
        End With

        'Fill combo box with human coaches
        nCount = 0
        ' CoachList is read from index 1; afterwards nCount is the number of human coaches, and
        ' TCoach and nID hold matching name and ID at the same index.
        For lCount1 = 1 To CoachList.Count
            If CoachList.Item(lCount1).IsHuman Then
                nCount = nCount + 1
                TCoach(nCount) = CoachList.Item(lCount1).GetFirstName & " " & CoachList.Item(lCount1).GetLastName
                nID(nCount) = CoachList.Item(lCount1).CoachID
            End If
        Next lCount1

        'Sort names ascending
        For lCount1 = 1 To nCount
            For I = 1 To nCount - 1
                If TCoach(I) > TCoach(I + 1) Then
                    sTemp = TCoach(I) : TCoach(I) = TCoach(I + 1) : TCoach(I + 1) = sTemp
                    sTemp2 = nID(I) : nID(I) = nID(I + 1) : nID(I + 1) = sTemp2
                End If
            Next I
        Next lCount1

        'Set DS to nothing before clearing list
        coachDict.Clear()
        cmbCoaches.DataSource = Nothing
        cmbCoaches.Items.Clear()
        ' With no human coaches nCount is 0, the loop does not run and the combo is bound to an
        ' empty list.
        For lCount1 = 1 To nCount
            coachDict.Add(New ValueDescriptionPair(nID(lCount1), TCoach(lCount1)))
        Next lCount1
        With cmbCoaches
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = coachDict
        End With

        'end set coach combo box


        'set up dataset for emails
        EmailID = 0

        ' The five columns have empty names, which the DataTable replaces with default names;
        ' their order (date, subject, sender, action flag, ID) must match the Rows.Add call in
        ' CheckEmail.
        Email.Columns.Add("", GetType(String))
        Email.Columns.Add("", GetType(String))
        Email.Columns.Add("", GetType(String))
        Email.Columns.Add("", GetType(String))
        Email.Columns.Add("", GetType(Short))

        EmailGridSource.DataSource = Email

        'set up email grid
        EmailGrid.DataSource = EmailGridSource
        EmailGrid.Columns(0).Width = 75
        EmailGrid.Columns(1).Width = 410
        EmailGrid.Columns(2).Width = 325
        EmailGrid.Columns(3).Width = 30
        ' The ID column stays hidden but is read by every navigation and delete handler.
        ' A width below the column's MinimumWidth throws, so it takes that smallest width.
        EmailGrid.Columns(4).Width = EmailGrid.Columns(4).MinimumWidth
        EmailGrid.Columns(4).Visible = False

        'set height
        Call ChangeHt()

        ' Docking comes after ChangeHt so that the height is already the background's client
        ' height when the form is filled into it.
        MdiParent = frmBackground
        Dock = DockStyle.Fill

        iMidFormHt = CShort(Me.Height)

        WidgetCheck()

        ChangeSize()

        ' Set only after the first ChangeSize, so from here on every resize lays the controls out
        ' again.
        Loaded = True

        'Set up events panel
        SetEventsPanel()

        ' Clearing first leaves the action and navigation buttons disabled until an email is
        ' shown.
        ClearEmailScreen()

        CheckEmail()

        frmTopBar.butPlaySim.Enabled = True
        frmTopBar.imgPlaySimDisabled.Visible = False

    End Sub

    Private Sub frmCommishOffice_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Loaded Then Call ChangeSize()

    End Sub

    ''' <summary>
    ''' Lays the form out from its current height; every position is worked out again on each call,
    ''' so calling it repeatedly keeps the same result.
    ''' </summary>
    Private Sub ChangeSize()

        Dim hDiff, hDiff1, dp6ht As Short

        ' When the form sits at the top, it moves down 107 and gets 48 + 59 = 107 shorter, so its
        ' bottom edge stays where it was.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 48 - 59
        End If

        Call DisplayWidgets()

        ' Heights above 721 lose 130 for the layout height, e.g. 800 gives dp6ht 670; 721 or less
        ' uses the full height.
        If Me.Height > 721 Then
            dp6ht = CShort(Me.Height - 130)
        Else
            dp6ht = CShort(Me.Height)
        End If

        'reposition email notice
        If Me.Height > 591 Then
            ' With dp6ht 670 this gives 55 + Int((670 - 48 - 543) / 2) = 55 + Int(39.5) = 94.
            fraEmail.Top = 55 + Int(((dp6ht - 48 - 543) / 2))
        Else
            fraEmail.Top = 56
        End If
        ' Centres the frame across a width of 1014: a frame 600 wide gets Left 207.
        fraEmail.Left = Int((1014 - fraEmail.Width) / 2)

        'Shift controls up so that the top controls align with top image
        hDiff = picAssnMgmt.Top
        ' Centres the panel in the space below the header, e.g. dp6ht 670, header 100, panel 400
        ' gives Int(85) + 100 = 185.
        picAssnMgmt.Top = Int(((dp6ht - imgHeader.Height - picAssnMgmt.Height) / 2)) + imgHeader.Height
        hDiff1 = picAssnMgmt.Top
        hDiff = hDiff1 - hDiff

        'shift other controls also
        picDBOptions.Top = picAssnMgmt.Top
        ' The human coaches panel is stacked 2 pixels below the database options panel, which
        ' shares the top of the association panel.
        picHuman.Top = picDBOptions.Top + picDBOptions.Height + 2

        fraAddCoach.Left = picAssnMgmt.Left
        fraAddCoach.Top = imgHeader.Top

        imgHeader.Width = Width

    End Sub

    ''' <summary>
    ''' Gives the office the height of the background window's client area before it is docked
    ''' there, so the first layout already works from the full height.
    ''' </summary>
    Private Sub ChangeHt()

        Me.Height = frmBackground.ClientSize.Height

    End Sub

    ''' <summary>
    ''' Fills the human coaches panel: the change-team list holds the teams with no head coach.
    ''' </summary>
    Private Sub SetEventsPanel()

        Call ChangeTeamList()

    End Sub

    ''' <summary>
    ''' Finds the clicked button by matching Names, which leaves its index in I, and disables all
    ''' three so the same email cannot be acted on twice.
    ''' </summary>
    Private Sub butAction_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim bEmailClosed As Boolean
        Dim dbMailDB As Database
        Dim EmailSelected, I As Short
        Dim Mailfile As Recordset
        Dim sMailDB As String

        Dim objTransfer As New CTransfers

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'find which action button is selected and disable all buttons
        EmailSelected = 1
        Do While EmailSelected <= 3
            If butAction(EmailSelected).Name = sender.name Then I = EmailSelected
            butAction(EmailSelected).Enabled = False
            EmailSelected = EmailSelected + 1
        Loop

        'close email and take action
        fraEmail.Visible = False

        ' The action is chosen by the button's caption, so the captions set when the email is
        ' shown decide what runs.
        If butAction(I).Text = "Skip Sessions" Then
            ' Calls InitializeTransfers again and again for as long as League.GameDate is 53 or
            ' less.
            Do While League.GameDate <= 53
                objTransfer.InitializeTransfers()
                bEmailClosed = True
            Loop
        ElseIf butAction(I).Text = "Facilities" Or butAction(I).Text = "Budget" Or butAction(I).Text = "Time" Then
            ' The board requests email: every team's request (a human team's from its imported
            ' request file) is settled at once.
            RunBoard()
            bEmailClosed = True
        End If

        ' bEmailClosed is set by "Skip Sessions" and by the board requests, so only those mark
        ' the email's ActionTaken in the database. The other buttons just close the frame and
        ' refresh the list.
        If bEmailClosed Then

            sMailDB = CStr(My.Application.Info.DirectoryPath & "\saves\commish.coa")

            ' Raises the DAO engine's per-file lock limit before the database is opened for the
            ' write.
            DAODBEngine_definst.SetOption(SetOptionEnum.dbMaxLocksPerFile, 15000)

            ' Opened exclusive and writable, unlike the read-only open in CheckEmail.
            dbMailDB = DAODBEngine_definst.OpenDatabase(sMailDB, True, False, ";pwd=" & "DB_PASSWORD_PLACEHOLDER")

            ' EmailID still holds the ID of the email that was on screen when the button was
            ' pressed.
            Mailfile = dbMailDB.OpenRecordset("SELECT * FROM Emails WHERE ID = " & CStr(EmailID))

            Mailfile.Edit()

            'mark transaction as complete
            Mailfile.Fields("ActionTaken").Value = 1

            Mailfile.Update(UpdateTypeEnum.dbUpdateRegular, False)

            Mailfile.Close()
            ' Each COM object is closed and released right away, the recordset before its
            ' database, so the file is not held open until garbage collection.
            ReleaseComObject(Mailfile)

            dbMailDB.Close()
            ReleaseComObject(dbMailDB)

        End If

        ' Reloading shows the updated action flag; ClearEmailScreen then resets the buttons that
        ' were disabled above.
        Call CheckEmail()

        'reset email screen
        Call ClearEmailScreen()


    End Sub

    Private Sub butCloseEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCloseEmail.Click

        'close email window
        fraEmail.Visible = False


    End Sub

    Private Sub butNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNext.Click

        'get next email and display
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' EmailRow is a 0-based grid row and must stay within 0 to RowCount-1, or
        ' EmailGrid.Item throws.
        EmailRow = EmailRow + 1
        ' Column 4 is the hidden ID column filled from the Emails table's ID field.
        EmailID = CShort(EmailGrid.Item(4, EmailRow).Value)
        Call DisplayEmail()

    End Sub

    Private Sub butLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLast.Click

        'get last email and display
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Moves back one row; with EmailRow already 0 it becomes -1, which is outside the range
        ' EmailGrid.Item accepts.
        EmailRow = EmailRow - 1
        EmailID = CShort(EmailGrid.Item(4, EmailRow).Value)
        Call DisplayEmail()

    End Sub

    Private Sub butDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDelete.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        EmailID = CShort(EmailGrid.Item(4, EmailRow).Value)

        'If email action needed button is visible and not complete then display error message
        If butAction(1).Enabled And butAction(1).Text <> "View Report" Or butAction(2).Enabled Or butAction(3).Enabled Then
            MsgBox("You cannot delete this email until you perform an action!")
        Else
            Call DeleteEmail()
        End If

    End Sub

    Private Sub butDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDeleteAll.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'loop for each email in inbox
        bEmailWarn = False
        ' Always shows and deletes row 0; it ends when the grid has no rows left or when an email
        ' still needs an action sets bEmailWarn.
        Do While EmailGrid.RowCount <> 0 And bEmailWarn = False

            EmailRow = 0
            EmailID = CShort(EmailGrid.Item(4, EmailRow).Value)
            Call DisplayEmail()

            'If email action needed button is visible and not complete then display error message again and exit sub
            If butAction(1).Enabled And butAction(1).Text <> "View Report" Or butAction(2).Enabled Or butAction(3).Enabled Then
                MsgBox("You cannot delete this email until you perform an action!")
                bEmailWarn = True
            Else
                Call DeleteEmail()
            End If

        Loop

    End Sub

    Private Sub EmailGrid_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles EmailGrid.CellClick
        'get email selected and display if email window visible

        If fraEmail.Visible = True And EmailGrid.RowCount > 0 Then
            ' The clicked row becomes EmailRow, so the next and back buttons then step from here.
            EmailRow = CShort(EmailGrid.CurrentRow.Index)
            EmailID = CShort(EmailGrid.Item(4, EmailRow).Value)
            Call DisplayEmail()
        End If

    End Sub

    Private Sub EmailGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailGrid.SelectionChanged
        'this is in case the selected email is deleted.
        If fraEmail.Visible = True And EmailGrid.Visible = True And EmailGrid.RowCount > 0 Then
            ' Also runs after a delete or a reload changes the current row, so the frame never
            ' keeps showing an email that has left the grid.
            EmailRow = CShort(EmailGrid.CurrentRow.Index)
            EmailID = CShort(EmailGrid.Item(4, EmailRow).Value)
            Call DisplayEmail()
        End If

    End Sub

#Region "Email Functions"
    ''' <summary>
    ''' Leaves the button captions empty, so no action test in butAction_Click or the delete
    ''' handlers matches until an email is shown again.
    ''' </summary>
    Private Sub ClearEmailScreen()

        Dim I As Integer

        'clear email screen
        txtEmail.Text = ""
        labFrom.Text = ""
        labSubject.Text = ""
        labDate.Text = ""
        For I = 1 To 3
            butAction(I).Text = ""
            butAction(I).Enabled = False
        Next I
        butLast.Enabled = False
        butNext.Enabled = False
        butDelete.Enabled = False
        butDeleteAll.Enabled = False

    End Sub

    Public Sub CheckEmail()

        Dim sDBPath As String
        Dim dbMailDB As Database
        Dim Mailfile As Recordset
        Dim I, EmailCount As Short

        'Grab directory of coach file and open email database
        sDBPath = CStr(My.Application.Info.DirectoryPath & "\saves\commish.coa")

        ' When no commish.coa is in the saves folder, it is copied there from the league's own
        ' save folder named by League.GetSaveName.
        If fileExists(sDBPath) = False Then

            'copy coach file from save folder to saves directory
            Dim sSavefileName As String
            Dim sSaveDir As String
            sSaveDir = CStr(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\")
            sSavefileName = Dir(sSaveDir & "commish.coa")
            FileCopy(sSaveDir & sSavefileName, My.Application.Info.DirectoryPath & "\saves\" & sSavefileName)

        End If

        ' Clears only the rows; the five columns added in Load stay.
        Email.Clear()

        ' Opened exclusive and read-only, because this pass only reads the emails.
        dbMailDB = DAODBEngine_definst.OpenDatabase(sDBPath, True, True, ";pwd=" & "DB_PASSWORD_PLACEHOLDER")

        ' Newest day first, so grid row 0 is the most recent email.
        Mailfile = dbMailDB.OpenRecordset("SELECT * FROM Emails ORDER BY Day DESC")

        I = 0
        EmailCount = 0
        Do Until Mailfile.EOF
            If Mailfile.Fields("CoachID").Value = League.CoachLoaded Then
                I = I + 1

                Dim bShowAction As String

                ' Flags an open action only on its own day or the next, e.g. Day 10 shows "Y" on
                ' days 10 and 11; a "matchoffer" stays flagged up to day 13.
                If Mailfile.Fields("ActionNeeded").Value = 1 And Mailfile.Fields("ActionTaken").Value = 0 And (League.GameDate = Mailfile.Fields("Day").Value Or League.GameDate = (Mailfile.Fields("Day").Value + 1) Or (League.GameDate <= (Mailfile.Fields("Day").Value + 3) And Mailfile.Fields("Type").Value = "matchoffer")) Then
                    bShowAction = "Y"
                Else
                    bShowAction = " "
                End If

                ' Values follow the column order set in Load, with the ID last so handlers can
                ' read it from column 4.
                Email.Rows.Add(ConvertDate(Mailfile.Fields("Day").Value), Mailfile.Fields("Subject").Value, Mailfile.Fields("From").Value, bShowAction, Mailfile.Fields("ID").Value)

                If Mailfile.Fields("Read").Value = 0 Then
                    ' The grid row added for this email is row I - 1, because the grid shows the
                    ' table's rows in the order they were added; unread mail is bold.
                    EmailGrid.Rows(I - 1).DefaultCellStyle.Font = New System.Drawing.Font(EmailGrid.Font, Drawing.FontStyle.Bold)
                    EmailCount = EmailCount + 1
                Else
                    EmailGrid.Rows(I - 1).DefaultCellStyle.Font = New System.Drawing.Font(EmailGrid.Font, Drawing.FontStyle.Regular)
                End If
            End If

            Mailfile.MoveNext()

        Loop

        Mailfile.Close()
        ReleaseComObject(Mailfile)

        'cleanup
        dbMailDB.Close()
        ReleaseComObject(dbMailDB)

        EmailSoundPlay = True

        'If the email grid is empty then.......
        If I = 0 Then
            EmailGrid.Enabled = False
            EmailGrid.Visible = False
            butDelete.Enabled = False
            butDeleteAll.Enabled = False
        Else
            EmailGrid.Visible = True
            EmailGrid.Enabled = True
        End If



        ' Subject and sender are aligned left.
        EmailGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        EmailGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

    End Sub
#End Region
End Class
