' Declares the control fields of a recruit card form deriving from LoadOnceForm: labels, picture
' boxes, combo boxes, text boxes, buttons, a panel, an image list and a timer. All of them are
' Friend WithEvents, so methods in this class can bind to their events with Handles clauses, and
' other code in the assembly can reach them. Several controls come in numbered runs: twelve
' imgPitch, twelve labRating, ten labSchool, eight labRanking, and six each of butResponse and
' labResponse.
Partial Public Class frmRecruitCard
    Inherits LoadOnceForm
    ''' <summary>
    ''' The four Left labels and the first four Cost labels share the stems Visit, Host, Live and
    ''' Tape. labCallCost has no Left counterpart.
    ''' </summary>
    Friend WithEvents labVisitLeft As System.Windows.Forms.Label
    Friend WithEvents labHostLeft As System.Windows.Forms.Label
    Friend WithEvents labLiveLeft As System.Windows.Forms.Label
    Friend WithEvents labTapeLeft As System.Windows.Forms.Label
    Friend WithEvents cmbPitch As System.Windows.Forms.ComboBox
    Friend WithEvents labVisitCost As System.Windows.Forms.Label
    Friend WithEvents labHostCost As System.Windows.Forms.Label
    Friend WithEvents labLiveCost As System.Windows.Forms.Label
    Friend WithEvents labTapeCost As System.Windows.Forms.Label
    Friend WithEvents labCallCost As System.Windows.Forms.Label
    Friend WithEvents labBudget As System.Windows.Forms.Label
    Friend WithEvents labScholarshipsAvail As System.Windows.Forms.Label
    ''' <summary>
    ''' imgPitch6 to imgPitch11 are declared here and imgPitch0 to imgPitch5 further down. Together
    ''' they make one run of twelve, so code that reaches them by number must cover both blocks.
    ''' </summary>
    Friend WithEvents imgPitch11 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPitch10 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPitch9 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPitch8 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPitch7 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPitch6 As System.Windows.Forms.PictureBox
    Friend WithEvents imgParentWealth As System.Windows.Forms.PictureBox
    Friend WithEvents imgPARInterest As System.Windows.Forms.PictureBox
    Friend WithEvents labParentsSchools As System.Windows.Forms.Label
    Friend WithEvents labNumParents As System.Windows.Forms.Label
    ''' <summary>
    ''' labSchool runs from 0 to 9 (ten labels) while labRanking runs from 0 to 7 (eight labels). A
    ''' single counter shared by both runs would pass the last labRanking after 7.
    ''' </summary>
    Friend WithEvents labSchool9 As System.Windows.Forms.Label
    Friend WithEvents labSchool8 As System.Windows.Forms.Label
    Friend WithEvents labSchool7 As System.Windows.Forms.Label
    Friend WithEvents labSchool6 As System.Windows.Forms.Label
    Friend WithEvents labSchool5 As System.Windows.Forms.Label
    Friend WithEvents labSchool4 As System.Windows.Forms.Label
    Friend WithEvents labSchool3 As System.Windows.Forms.Label
    Friend WithEvents labSchool2 As System.Windows.Forms.Label
    Friend WithEvents labSchool1 As System.Windows.Forms.Label
    Friend WithEvents labSchool0 As System.Windows.Forms.Label
    Friend WithEvents labRanking7 As System.Windows.Forms.Label
    Friend WithEvents labRanking6 As System.Windows.Forms.Label
    Friend WithEvents labRanking5 As System.Windows.Forms.Label
    Friend WithEvents labRanking4 As System.Windows.Forms.Label
    Friend WithEvents labRanking3 As System.Windows.Forms.Label
    Friend WithEvents labRanking2 As System.Windows.Forms.Label
    Friend WithEvents labRanking1 As System.Windows.Forms.Label
    Friend WithEvents labRanking0 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents imgPitch5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPitch4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPitch3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPitch2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPitch1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPitch0 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' labRating0 to labRating11 makes twelve labels, the same count as the imgPitch run.
    ''' </summary>
    Friend WithEvents labRating11 As System.Windows.Forms.Label
    Friend WithEvents labRating10 As System.Windows.Forms.Label
    Friend WithEvents labRating9 As System.Windows.Forms.Label
    Friend WithEvents labRating8 As System.Windows.Forms.Label
    Friend WithEvents labRating7 As System.Windows.Forms.Label
    Friend WithEvents labRating6 As System.Windows.Forms.Label
    Friend WithEvents labRating5 As System.Windows.Forms.Label
    Friend WithEvents labRating4 As System.Windows.Forms.Label
    Friend WithEvents labRating3 As System.Windows.Forms.Label
    Friend WithEvents labRating2 As System.Windows.Forms.Label
    Friend WithEvents labRating1 As System.Windows.Forms.Label
    Friend WithEvents labRating0 As System.Windows.Forms.Label
    Friend WithEvents labOffered As System.Windows.Forms.Label
    Friend WithEvents labVisited As System.Windows.Forms.Label
    Friend WithEvents labInterested As System.Windows.Forms.Label
    Friend WithEvents labBPG As System.Windows.Forms.Label
    Friend WithEvents labSPG As System.Windows.Forms.Label
    Friend WithEvents labRPG As System.Windows.Forms.Label
    Friend WithEvents labAPG As System.Windows.Forms.Label
    Friend WithEvents labPPG As System.Windows.Forms.Label
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents labGPA As System.Windows.Forms.Label
    Friend WithEvents labHighSchool As System.Windows.Forms.Label
    Friend WithEvents labHometown As System.Windows.Forms.Label
    Friend WithEvents labExp As System.Windows.Forms.Label
    Friend WithEvents labAge As System.Windows.Forms.Label
    Friend WithEvents labWeight As System.Windows.Forms.Label
    Friend WithEvents labHeight As System.Windows.Forms.Label
    Friend WithEvents imgPlayer As System.Windows.Forms.PictureBox
    Friend WithEvents labPlayerName As System.Windows.Forms.Label
    Friend WithEvents labPosNum As System.Windows.Forms.Label
    Friend WithEvents txtPID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, and only while Enabled is true. Its
    ''' handlers can therefore touch the other controls here without marshalling calls.
    ''' </summary>
    Friend WithEvents AnswerTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' A child control is shown only when its parent is. Hiding this Panel therefore hides every
    ''' control placed inside it, whatever their own Visible values.
    ''' </summary>
    Friend WithEvents fraCall As System.Windows.Forms.Panel
    Friend WithEvents labCallerResponse As System.Windows.Forms.Label
    Friend WithEvents imgCoach As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The six response buttons and the six response labels below are both declared from 5 down to
    ''' 0, with matching numbers.
    ''' </summary>
    Friend WithEvents butResponse5 As System.Windows.Forms.Button
    Friend WithEvents butResponse4 As System.Windows.Forms.Button
    Friend WithEvents butResponse3 As System.Windows.Forms.Button
    Friend WithEvents butResponse2 As System.Windows.Forms.Button
    Friend WithEvents butResponse1 As System.Windows.Forms.Button
    Friend WithEvents butResponse0 As System.Windows.Forms.Button
    Friend WithEvents labResponse5 As System.Windows.Forms.Label
    Friend WithEvents labResponse4 As System.Windows.Forms.Label
    Friend WithEvents labResponse3 As System.Windows.Forms.Label
    Friend WithEvents labResponse2 As System.Windows.Forms.Label
    Friend WithEvents labResponse1 As System.Windows.Forms.Label
    Friend WithEvents labResponse0 As System.Windows.Forms.Label
    Friend WithEvents cmbSubject As System.Windows.Forms.ComboBox
    Friend WithEvents imgCaller As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' imgTimeLeft1 is declared here, apart from imgTimeLeft0, which comes near the end of the
    ''' list.
    ''' </summary>
    Friend WithEvents imgTimeLeft1 As System.Windows.Forms.PictureBox
    Friend WithEvents labCaller As System.Windows.Forms.Label
    Friend WithEvents butCloseCall As System.Windows.Forms.Button
    Friend WithEvents butPrev As System.Windows.Forms.Button
    Friend WithEvents butNext As System.Windows.Forms.Button
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents imgHeaderT As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeaderL As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Button1 and Button2 keep default numbered names, unlike the prefixed names used by the other
    ''' buttons.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' An ImageList hands out its images by index or key. Reordering its entries shifts what any
    ''' index-based lookup returns.
    ''' </summary>
    Friend WithEvents CallImages As System.Windows.Forms.ImageList
    ''' <summary>
    ''' butDial is a PictureBox despite its prefix. It raises Click, but it cannot take keyboard
    ''' focus and cannot be set as the form's AcceptButton, because it does not implement
    ''' IButtonControl.
    ''' </summary>
    Friend WithEvents butDial As System.Windows.Forms.PictureBox
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
    Friend WithEvents imgTimeLeft0 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Assigning a new Button to a WithEvents field detaches the Handles-bound handlers from the
    ''' old instance and attaches them to the new one. The same holds for every field here.
    ''' </summary>
    Friend WithEvents butAddCall_Sel As System.Windows.Forms.Button
End Class
