' Defines the program's main Windows Forms window, which holds tab pages, list boxes, text boxes,
' buttons, check boxes and a menu, together with a few counters and dates kept per level. Main
' creates one instance and runs the message loop on it. The constructor builds the controls
' through InitializeComponent, and Dispose releases the components container when the form is
' closed.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control is a Friend WithEvents field, so any method in this partial class can bind to
    ''' its events with a Handles clause. Every field is Nothing until InitializeComponent assigns
    ''' it, so it must not be touched before the constructor has run.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LData2 As System.Windows.Forms.Label
    Friend WithEvents LData1 As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents LData3 As System.Windows.Forms.Label
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents BNivell1 As System.Windows.Forms.Button
    Friend WithEvents LData4 As System.Windows.Forms.Label
    Friend WithEvents BNivell4 As System.Windows.Forms.Button
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents LData5 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents BNivell3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TCerca As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BNivell2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BNivell5 As System.Windows.Forms.Button
    Friend WithEvents TextBoxConfig2 As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxConfig4 As System.Windows.Forms.TextBox
    Friend WithEvents BNo As System.Windows.Forms.Button
    Friend WithEvents BSi As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxConfig3 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxConfig1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxConfig0 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents LCom2 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents LMot2 As System.Windows.Forms.Label
    Friend WithEvents BSeguent As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LData As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents LNivell As System.Windows.Forms.Label
    Friend WithEvents CFlexibleCaracters As System.Windows.Forms.CheckBox
    Friend WithEvents CFlexibleCerca As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents LCom1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents LMot1 As System.Windows.Forms.Label
    Friend WithEvents LEstat As System.Windows.Forms.Label
    Friend WithEvents BDesfer As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents RCa As System.Windows.Forms.RadioButton
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents BAfegirSinonim As System.Windows.Forms.Button
    Friend WithEvents BExplorar As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents RTot As System.Windows.Forms.RadioButton
    Friend WithEvents TResultats As System.Windows.Forms.TextBox
    Friend WithEvents ListBoxDE As System.Windows.Forms.ListBox
    Friend WithEvents BBorrar As System.Windows.Forms.Button
    Friend WithEvents ListBoxCA As System.Windows.Forms.ListBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ListBoxCategoria As System.Windows.Forms.ListBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents BAfegir As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLlistat As System.Windows.Forms.TextBox
    Friend WithEvents RDe As System.Windows.Forms.RadioButton
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents BGuardar As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents BCerca As System.Windows.Forms.Button
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Starts at 1, not 0. Code that reads it before any change sees level 1.
    ''' </summary>
    Private gNivell As Integer = 1
    ''' <summary>
    ''' A Long counter that starts at zero, so adding to it will not overflow the way an Integer
    ''' could with very large totals.
    ''' </summary>
    Private gNAlternatives As Long = 0 'nombre total de definicions a recordar
    ''' <summary>
    ''' Six elements, indexes 0 through 5, all starting at 1. Indexing with 6 or more, or with a
    ''' negative value, throws IndexOutOfRangeException.
    ''' </summary>
    Private gTargetaActual() As Long = New Long() {1, 1, 1, 1, 1, 1}
    ''' <summary>
    ''' Has the same six slots as gTargetaActual but starts at zero, so matching indexes of the two
    ''' arrays line up slot for slot.
    ''' </summary>
    Private gTargetesTotal() As Long = New Long() {0, 0, 0, 0, 0, 0} 'per idenficar el nivell de coneixement
    ''' <summary>
    ''' In VB, (5) is the upper bound, not the count, so this holds six Date values, indexes 0
    ''' through 5. Each one starts as Date.MinValue until it is assigned.
    ''' </summary>
    Private gDataNivell(5) As Date 'per controlar la data de canvi d'estat de nivell
    ''' <summary>
    ''' Container for non-control components. It stays Nothing unless something assigns it, which is
    ''' why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment. Without this attribute, OLE-based features
    ''' such as the clipboard and OpenFileDialog1 can fail or throw.
    ''' </summary>
    <System.STAThread()> _
    Public Shared Sub Main()
        ' Run shows the new form and blocks here, pumping messages until the form closes. After
        ' that Main returns and the process ends.
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

    ''' <summary>
    ''' InitializeComponent has to be the first call. Any code added after it can then rely on every
    ''' control field being created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call. When the finalizer calls this
        ' method, other managed objects may already be finalized, so they are left alone.
        If disposing Then
            ' The guard skips the call when no components container was ever created, which avoids
            ' a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base Form always frees its window handle and its child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
