' Defines a Windows Forms window that is also the program's entry point, because its shared Main
' runs a message loop on a new instance until that window closes. The constructor first lets the
' base Form set itself up, then builds the controls through InitializeComponent, and only then
' sets the vertical scroll bar's upper bound. Each control is held in a Friend WithEvents field,
' so handlers marked with Handles clauses are attached as soon as a field is assigned. Option
' Strict Off permits late binding and implicit narrowing conversions anywhere in this class.
Option Strict Off
Option Explicit On
Partial Public Class tRod
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Shared so the runtime can call it as the startup method before any form exists; it creates
    ''' the one form it runs.
    ''' </summary>
    Public Shared Sub Main()
        ' Application.Run shows the form and pumps messages on this thread until the form closes,
        ' then returns so Main and the program end.
        System.Windows.Forms.Application.Run(New tRod())
    End Sub

    ''' <summary>
    ''' Declared WithEvents so any method with a Handles clause on MainMenu1 is wired automatically
    ''' when the field is assigned.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu

    ''' <summary>
    ''' The order matters: setting the scroll bar before InitializeComponent would dereference a
    ''' field that is still Nothing, and setting it afterwards overrides any value the designer code
    ''' assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        VScrollBar1.Maximum = 194
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Form disposal releases the window handle and disposes the child controls in its
        ' Controls collection.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtRodArea As System.Windows.Forms.TextBox
    Friend WithEvents txtRodSize As System.Windows.Forms.TextBox
    Friend WithEvents cboStress As System.Windows.Forms.ComboBox
    Friend WithEvents txtLoadAll As System.Windows.Forms.TextBox
    Friend WithEvents txtLoadstress As System.Windows.Forms.TextBox
    Friend WithEvents cboSF As System.Windows.Forms.ComboBox
    Friend WithEvents cboLoad As System.Windows.Forms.ComboBox
    Friend WithEvents txtLoad As System.Windows.Forms.TextBox
    Friend WithEvents txtSF As System.Windows.Forms.TextBox
    Friend WithEvents txtStress As System.Windows.Forms.TextBox
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents cboD As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtRootArea As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtRootstress As System.Windows.Forms.TextBox
    Friend WithEvents lblCopyRight As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblRodSize As System.Windows.Forms.Label
    Friend WithEvents lblStress As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblcboDIndex As System.Windows.Forms.Label
    Friend WithEvents lblLoad As System.Windows.Forms.Label
    ''' <summary>
    ''' Its Maximum is set to 194 in the constructor, but dragging reaches at most Maximum minus
    ''' LargeChange plus one; with the default LargeChange of 10 that is 194 - 10 + 1 = 185.
    ''' </summary>
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents btnStress As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnQnRootArea As System.Windows.Forms.Button
    Friend WithEvents btnQnRodSize As System.Windows.Forms.Button
    Friend WithEvents btnCloseStress As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents btnQnStress As System.Windows.Forms.Button
    Friend WithEvents PanelRodSize As System.Windows.Forms.Panel
    Friend WithEvents PanelStress As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents btnCalcStress As System.Windows.Forms.Button
    Friend WithEvents PicSaveSize As System.Windows.Forms.PictureBox
    Friend WithEvents PicSaveStressLoad As System.Windows.Forms.PictureBox
    Friend WithEvents lblLoadStress As System.Windows.Forms.Label
    ''' <summary>
    ''' The two save dialogs are separate instances, so each keeps its own filter, file name and
    ''' directory settings between uses.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblcboSelectedString As System.Windows.Forms.Label
    Friend WithEvents txtStressActual As System.Windows.Forms.TextBox
    Friend WithEvents lblActualStress As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' Reassigning any WithEvents field detaches its handlers from the old object and attaches them
    ''' to the new one.
    ''' </summary>
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
#End Region
End Class
