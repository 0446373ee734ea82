' Prepares the team roster screen when it first loads. It moves the header buttons, logo and team
' name onto the header picture without changing where they appear on screen, then resets the sort
' columns. It fills the conference drop-down with names sorted alphabetically, each paired with
' its conference ID, and selects the conference of the loaded team. It then shows the first roster
' view and fits the form into its MDI background window. Two flags stay False until their stage of
' setup is finished: one holds back code that waits on it while the combo boxes are bound, and the
' other keeps Resize from calling ResizeForm too early.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports VB = Microsoft.VisualBasic

#Disable Warning BC42105 ' Function doesn't return a value on all code paths

Partial Public Class frmRoster
    Inherits LoadOnceForm

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses can attach to them; the
    ''' header buttons among them are moved into imgHeader during Load.
    ''' </summary>
    Friend WithEvents butNoCut As System.Windows.Forms.Button
    Friend WithEvents butCut As System.Windows.Forms.Button
    Friend WithEvents labCut As System.Windows.Forms.Label
    Friend WithEvents fraRedshirtWarning As System.Windows.Forms.Panel
    Friend WithEvents butNoRedshirt As System.Windows.Forms.Button
    Friend WithEvents butRedshirtOK As System.Windows.Forms.Button
    Friend WithEvents butInjury As System.Windows.Forms.Button
    Friend WithEvents butRatingsDIS As System.Windows.Forms.Button
    Friend WithEvents butStrategyDIS As System.Windows.Forms.Button
    Friend WithEvents butTeamStats As System.Windows.Forms.Button
    Friend WithEvents butStrategy As System.Windows.Forms.Button
    Friend WithEvents butStats As System.Windows.Forms.Button
    Friend WithEvents butRatings As System.Windows.Forms.Button
    Friend WithEvents butRoster As System.Windows.Forms.Button
    Friend WithEvents StatsGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents StatsGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents StatsGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents RatingsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents TeamStatsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents GeneralGrid As System.Windows.Forms.DataGridView
    Friend WithEvents fraStrategies As System.Windows.Forms.Panel
    Friend WithEvents cmbOffFocus As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTransOff As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNormalOff As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Ten defensive set boxes, numbered 1 to 10, sit beside the ten offensive set boxes declared
    ''' below.
    ''' </summary>
    Friend WithEvents txtDefSet10 As System.Windows.Forms.TextBox
    Friend WithEvents txtDefSet9 As System.Windows.Forms.TextBox
    Friend WithEvents txtDefSet8 As System.Windows.Forms.TextBox
    Friend WithEvents txtDefSet7 As System.Windows.Forms.TextBox
    Friend WithEvents txtDefSet6 As System.Windows.Forms.TextBox
    Friend WithEvents txtDefSet5 As System.Windows.Forms.TextBox
    Friend WithEvents txtDefSet4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDefSet3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDefSet2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDefSet1 As System.Windows.Forms.TextBox
    Friend WithEvents labPressSets As System.Windows.Forms.Label
    Friend WithEvents labDefSets As System.Windows.Forms.Label
    Friend WithEvents cmbDefSet As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOffSet As System.Windows.Forms.ComboBox
    Friend WithEvents labOffSets As System.Windows.Forms.Label
    Friend WithEvents txtOffSet10 As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSet9 As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSet8 As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSet7 As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSet6 As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSet5 As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSet4 As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSet3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSet2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSet1 As System.Windows.Forms.TextBox
    Friend WithEvents labDefDescription As System.Windows.Forms.Label
    Friend WithEvents labOffDescription As System.Windows.Forms.Label
    Friend WithEvents butRoster2 As System.Windows.Forms.Button
    Friend WithEvents butRatings2 As System.Windows.Forms.Button
    Friend WithEvents butStats2 As System.Windows.Forms.Button
    Friend WithEvents butStrategy2 As System.Windows.Forms.Button
    Friend WithEvents butTeamStats2 As System.Windows.Forms.Button
    Friend WithEvents butInjury2 As System.Windows.Forms.Button
    Friend WithEvents picMainInfo As System.Windows.Forms.PictureBox
    Friend WithEvents fraHelp As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' The steps run in order: place the header controls, build and bind the conference list, pick
    ''' the team's conference, raise blnEventsReady, load the roster, dock and size the form, then
    ''' raise blnFormReady.
    ''' </summary>
    Private Sub frmRoster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lCount As Short 'counter
        Dim lCount2 As Short
        Dim lNumber As Short
        Dim sTempString As String
        ' These arrays hold indexes 0 to 35 and only 1 onward are used, so more than 35
        ' conferences would overflow them.
        Dim ConftoSort(35) As String
        Dim findconfid(35) As Short
        Dim dummystring As String
        Dim dummynum As Short

        sActiveForm = ""
        ' Both flags stay False until their stage of Load has finished, so Resize does nothing
        ' before the form has been sized once.
        blnEventsReady = False
        blnFormReady = False

        ' Me.PointToScreen treats the location as a point on the form, and imgHeader.PointToClient
        ' maps it into the header's coordinates; after the parent changes, the stored point places
        ' the control at the same spot on screen.
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeader

        labTeamName.Location = imgHeader.PointToClient(Me.PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeader

        imgHelp.Location = imgHeader.PointToClient(Me.PointToScreen(imgHelp.Location))
        imgHelp.Parent = imgHeader

        butTeamInfo.Location = imgHeader.PointToClient(Me.PointToScreen(butTeamInfo.Location))
        butTeamInfo.Parent = imgHeader

        butDepthChart.Location = imgHeader.PointToClient(Me.PointToScreen(butDepthChart.Location))
        butDepthChart.Parent = imgHeader

        butSubMatrix.Location = imgHeader.PointToClient(Me.PointToScreen(butSubMatrix.Location))
        butSubMatrix.Parent = imgHeader

        butKey.Location = imgHeader.PointToClient(Me.PointToScreen(butKey.Location))
        butKey.Parent = imgHeader

        Button4.Location = imgHeader.PointToClient(Me.PointToScreen(Button4.Location))
        Button4.Parent = imgHeader

        Button5.Location = imgHeader.PointToClient(Me.PointToScreen(Button5.Location))
        Button5.Parent = imgHeader

        Button6.Location = imgHeader.PointToClient(Me.PointToScreen(Button6.Location))
        Button6.Parent = imgHeader

        Button7.Location = imgHeader.PointToClient(Me.PointToScreen(Button7.Location))
        Button7.Parent = imgHeader

        butRoster.Location = imgHeader.PointToClient(Me.PointToScreen(butRoster.Location))
        butRoster.Parent = imgHeader

        butRatings.Location = imgHeader.PointToClient(Me.PointToScreen(butRatings.Location))
        butRatings.Parent = imgHeader

        butStats.Location = imgHeader.PointToClient(Me.PointToScreen(butStats.Location))
        butStats.Parent = imgHeader

        butStrategy.Location = imgHeader.PointToClient(Me.PointToScreen(butStrategy.Location))
        butStrategy.Parent = imgHeader

        butTeamStats.Location = imgHeader.PointToClient(Me.PointToScreen(butTeamStats.Location))
        butTeamStats.Parent = imgHeader

        butInjury.Location = imgHeader.PointToClient(Me.PointToScreen(butInjury.Location))
        butInjury.Parent = imgHeader

        butRoster2.Location = imgHeader.PointToClient(Me.PointToScreen(butRoster2.Location))
        butRoster2.Parent = imgHeader

        butRatings2.Location = imgHeader.PointToClient(Me.PointToScreen(butRatings2.Location))
        butRatings2.Parent = imgHeader

        butStats2.Location = imgHeader.PointToClient(Me.PointToScreen(butStats2.Location))
        butStats2.Parent = imgHeader

        butStrategy2.Location = imgHeader.PointToClient(Me.PointToScreen(butStrategy2.Location))
        butStrategy2.Parent = imgHeader

        butTeamStats2.Location = imgHeader.PointToClient(Me.PointToScreen(butTeamStats2.Location))
        butTeamStats2.Parent = imgHeader

        butInjury2.Location = imgHeader.PointToClient(Me.PointToScreen(butInjury2.Location))
        butInjury2.Parent = imgHeader

        butRatingsDIS.Location = imgHeader.PointToClient(Me.PointToScreen(butRatingsDIS.Location))
        butRatingsDIS.Parent = imgHeader

        butStrategyDIS.Location = imgHeader.PointToClient(Me.PointToScreen(butStrategyDIS.Location))
        butStrategyDIS.Parent = imgHeader

        ' Each of the three sort column settings starts at column 1 whenever the form loads.
        lSortCol1 = 1
        lSortCol2 = 1
        lSortCol3 = 1

        SetupPage()

        LoadDescriptions()

        'reset list of vectors
        ConferenceVectors.Clear()

        'rebuild drop down list of conferences
        cmbConferences.DataSource = Nothing
        ' The DataSource must be cleared first, because changing Items while a data source is
        ' bound throws an exception.
        cmbConferences.Items.Clear()

        'get conference IDs and names that can be used
        'arrays will provide a way to increment through the variables
        For lNumber = 1 To ConferenceList.Count
            ' Names and IDs are copied into matching slots, so slot n of both arrays describes the
            ' same conference.
            ConftoSort(lNumber) = ConferenceList.Item(lNumber).GetConfName
            findconfid(lNumber) = ConferenceList.Item(lNumber).ConferenceID
        Next

        'Sort conferences in alphabetical order
        'algorithm does a 1 pass bubble sort
        For lNumber = 1 To ConferenceList.Count
            ' The outer loop repeats the adjacent-swap pass Count times, which is enough to sort
            ' the whole list; the comparison is VB string comparison, so Option Compare decides
            ' the order.
            For lCount = 1 To ConferenceList.Count - 1
                'Compare right hand side to left hand side
                'If lhs > rhs then sort is wrong so perform replacement
                If ConftoSort(lCount) > ConftoSort(lCount + 1) Then
                    'temporarily store lhs item - rhs item
                    sTempString = ConftoSort(lCount)
                    'set lhs = rhs
                    ConftoSort(lCount) = ConftoSort(lCount + 1)
                    'set rhs = temp lhs
                    ConftoSort(lCount + 1) = sTempString
                    ' The ID is swapped along with its name so the pair stays together; for
                    ' example, West/4 and East/2 become East/2 and West/4.
                    dummynum = findconfid(lCount)
                    findconfid(lCount) = findconfid(lCount + 1)
                    findconfid(lCount + 1) = dummynum
                End If
            Next lCount
        Next lNumber
        'Array is now sorted in alphabetical order.

        For lCount2 = 1 To ConferenceList.Count
            ' The names are added in sorted order, so a combo index equals the zero-based position
            ' in ConferenceVectors.
            dummystring = ConftoSort(lCount2)
            ConferenceVectors.Add(New ValueDescriptionPair(findconfid(lCount2), dummystring))
        Next lCount2

        ' Each item shows its Description (the name), and SelectedValue returns its Value (the
        ' conference ID).
        cmbConferences.DisplayMember = "Description"
        cmbConferences.ValueMember = "Value"
        cmbConferences.DataSource = ConferenceVectors
        ' The commissioner (TeamLoaded 0) has no team of his own: the roster opens on the first
        ' team of the first conference, as picking it in the team box would.
        If League.TeamLoaded <= 0 Then League.TeamLoaded = CType(cmbTeams.SelectedValue, Short)

        ' After its loop, lCount2 is Count + 1, so lCount2 - 2 is the last zero-based index; with
        ' 3 conferences it is 4 - 2 = 2. With no conferences the loop does not run.
        For lNumber = 0 To lCount2 - 2
            ' If more than one entry matched, the last one would win; if none matches, the
            ' selection the binding made is kept.
            If ConferenceVectors.Item(lNumber).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                cmbConferences.SelectedIndex = lNumber
            End If
        Next lNumber

        'setup events now that comboboxes are set up and page is visible
        blnEventsReady = True

        'reset screen back to normal
        txtRosterOption.Text = "1"
        ' Setting the option text to 1 before LoadRoster makes the first roster view the one
        ' shown.
        LoadRoster()

        'set position of form
        MdiParent = frmBackground
        ' The form is made an MDI child of frmBackground and fills its client area before
        ' ResizeForm lays it out.
        Dock = DockStyle.Fill

        ResizeForm()

        ' Only from here on does Resize pass through to ResizeForm.
        blnFormReady = True

        'set up visible buttons on header frame
        butRoster.Visible = False

    End Sub

    ''' <summary>
    ''' Changes in size that happen during Load, such as the one caused by Dock, are ignored until
    ''' blnFormReady is set.
    ''' </summary>
    Private Sub frmRoster_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If blnFormReady Then ResizeForm()
    End Sub

End Class
