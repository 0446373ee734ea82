<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlmanac
    Inherits LoadOnceForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private pnlMainAreaB1 As System.Windows.Forms.Panel
    Private cmbB1B1A1 As System.Windows.Forms.ComboBox
    Private lblB1AA1 As System.Windows.Forms.Label
    Private lblB1AA3 As System.Windows.Forms.Label
    Private lblB1AA2 As System.Windows.Forms.Label

    Private dtgB2AAA As System.Windows.Forms.DataGridView
    Private p2AA1 As System.Windows.Forms.PictureBox
    Private cmbB1B1A2 As System.Windows.Forms.ComboBox
    Private BindingSource1 As System.Windows.Forms.BindingSource

    Private p3AA1 As System.Windows.Forms.PictureBox
    Private pnlMainAreaB2 As System.Windows.Forms.Panel
    Private dtgB3AAA As System.Windows.Forms.DataGridView
    Private p3AA2 As System.Windows.Forms.PictureBox
    Private cmbB1B1A3 As System.Windows.Forms.ComboBox
    Private cmbB1B2A3 As System.Windows.Forms.ComboBox
    Private BindingSource2 As System.Windows.Forms.BindingSource
    Private pnlMainAreaB3 As System.Windows.Forms.Panel
    Private dtgB4AAA As System.Windows.Forms.DataGridView
    Private p4AA2 As System.Windows.Forms.PictureBox
    Private cmbB1B1A4 As System.Windows.Forms.ComboBox
    Private cmbB1B2A4 As System.Windows.Forms.ComboBox
    Private cmbB1B3A4 As System.Windows.Forms.ComboBox
    Private BindingSource3 As System.Windows.Forms.BindingSource
    Private pnlMainAreaB4 As System.Windows.Forms.Panel
    Private dtgB4BBB As System.Windows.Forms.DataGridView
    Private p4AA1 As System.Windows.Forms.PictureBox
    Private cmbB4B1B4 As System.Windows.Forms.ComboBox
    Private cmbB4B2B4 As System.Windows.Forms.ComboBox
    Private BindingSource4 As System.Windows.Forms.BindingSource
    Private pnlMainAreaB4A As System.Windows.Forms.Panel
    Private cmbB4B1A4 As System.Windows.Forms.ComboBox
    Private lblB4AA1 As System.Windows.Forms.Label
    Private lblB4BB1 As System.Windows.Forms.Label
    Private p4AA3 As System.Windows.Forms.PictureBox
    Private dtgB5AAA As System.Windows.Forms.DataGridView
    Private cmbB5B1B5 As System.Windows.Forms.ComboBox
    Private p5AA1 As System.Windows.Forms.PictureBox
    Private BindingSource5 As System.Windows.Forms.BindingSource
    Private pnlMainAreaB5 As System.Windows.Forms.Panel
    Private dtgB6AAA As System.Windows.Forms.DataGridView
    Private p6AA1 As System.Windows.Forms.PictureBox
    Private cmbB5B1B6 As System.Windows.Forms.ComboBox
    Private cmbB5B2B6 As System.Windows.Forms.ComboBox
    Private BindingSource6 As System.Windows.Forms.BindingSource
    Private p7AA2 As System.Windows.Forms.PictureBox
    Private p8AA1 As System.Windows.Forms.PictureBox
    Private p10AA1 As System.Windows.Forms.PictureBox
    Private p9AA1 As System.Windows.Forms.PictureBox
    Private p8AA2 As System.Windows.Forms.PictureBox
    Private p9AA2 As System.Windows.Forms.PictureBox
    Private lblB8CC12 As System.Windows.Forms.Label
    Private p8AA3 As System.Windows.Forms.PictureBox
    Private p7AA4 As System.Windows.Forms.PictureBox
    Private p7AA1 As System.Windows.Forms.PictureBox
    Private p7AA3 As System.Windows.Forms.PictureBox
    Private p8AA4 As System.Windows.Forms.PictureBox
    Private p9AA4 As System.Windows.Forms.PictureBox
    Private p9AA3 As System.Windows.Forms.PictureBox
    Private p10AA2 As System.Windows.Forms.PictureBox
    Private p10AA3 As System.Windows.Forms.PictureBox
    Private p10AA4 As System.Windows.Forms.PictureBox
    Private p11AA1 As System.Windows.Forms.PictureBox
    Private p11AA2 As System.Windows.Forms.PictureBox
    Private p11AA3 As System.Windows.Forms.PictureBox
    Private p11AA4 As System.Windows.Forms.PictureBox
    Private p12AA1 As System.Windows.Forms.PictureBox
    Private p12AA2 As System.Windows.Forms.PictureBox

    Private initDone As Boolean
    Private validForm As Boolean
    Private blnFlag3 As Boolean
    Private selectingYear As Short
    Private intValue2 As Short
    Private intValue3 As Short
    Private intValue4 As Short
    Private intValue5 As Short
    Private oTeam(17) As Short
    Private oCW(17) As Short
    Private oCL(17) As Short
    Private oCP(17) As Short
    Private oVal(17) As Double
    Private ConferenceStandingsList As New ArrayList()
    Private awardsConferences As New ArrayList()
    Private Tournaments As New ArrayList()
    Private awardsYear As New ArrayList()
    Private standingsYear As New ArrayList()
    Private tournamentYear As New ArrayList()
    Private ChampionsDB As DAO.Database
    Private ChampionsRS As DAO.Recordset
    Private playerRecSourceTable As New DataTable()
    Private coachRecSourceTable As New DataTable()
    Private teamRecSourceTable As New DataTable()
    Private standingsSourceTable As New DataTable()
    Private champsSourceTable As New DataTable()
    Private awardsSourceTable As New DataTable()

End Class
