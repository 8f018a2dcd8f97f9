Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: each one works in a new working folder, where the program finds its
''' config file and word list, opens Form1 as Sub Main does, raises the events that the form
''' handles and answers every message box that opens, noting its caption.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected Const Words As String = "c:\paraules.txt"
    Protected Const Header As String = "DE" & vbTab & "Art" & vbTab & "Kat." & vbTab & "CA" & vbTab & "Art" & vbTab & "Coment1" & vbTab & "Coment2" & vbTab & "Nivell" & vbTab & vbTab & vbTab & "Data" & vbTab & "Usuari"
    Protected ReadOnly Boxes As New List(Of String)
    Protected Reply As String = "OK"
    ''' <summary>How a box is answered: by default its Reply button is clicked.</summary>
    Protected Answer As Action(Of Form)
    Protected F As Form1
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Before As String = Environment.CurrentDirectory
    Private WithEvents Watch As New Timer With {.Interval = 50}
    Private Pending As Boolean

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Answer = Sub(box)
                     Dim b = box.Controls.OfType(Of Button)().FirstOrDefault(Function(c) c.Text = Reply)
                     If b Is Nothing Then box.Close() Else b.PerformClick()
                 End Sub
        Watch.Start()
    End Sub

    ''' <summary>Writes the config file in the order that the form's Load handler reads it.</summary>
    Protected Shared Sub WriteConfig(Optional up As Integer = 1, Optional down As Integer = 2, Optional checks As String = "False False False False")
        Dim dates = Enumerable.Range(1, 5).Select(Function(d) New Date(2026, 12, d, 9, 30, 0).ToString())
        File.WriteAllLines("c:\targetesconfig.txt", {Words, up.ToString(), down.ToString(), "anna", "secret"}.Concat(checks.Split(" "c)).Concat(dates))
    End Sub

    ''' <summary>Writes the config and the word file (header line first) and opens the form.</summary>
    Protected Sub Open(ParamArray cards() As String)
        WriteConfig()
        If cards.Length > 0 Then File.WriteAllLines(Words, {Header}.Concat(cards))
        Show()
    End Sub

    Protected Sub Show()
        F = New Form1()
        F.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>A word-file line, in the columns that Guardar writes.</summary>
    Protected Shared Function Card(de As String, deArt As String, ca As String, caArt As String, level As Integer, Optional cat As String = "Nom", Optional deNote As String = "", Optional caNote As String = "", Optional stamp As String = "03-12-2026 10:00:00") As String
        Return String.Join(vbTab, de, deArt, cat, ca, caArt, deNote, caNote, level, "", "", stamp, "anna")
    End Function

    Protected Shared Function Lines() As String()
        Return File.ReadAllLines(Words)
    End Function

    ''' <summary>Raises a control's event through its protected On... method, as Windows Forms does.</summary>
    Protected Shared Sub Raise(c As Object, name As String, Optional e As EventArgs = Nothing)
        c.GetType().GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    Protected Shared Sub Click(c As Control)
        Raise(c, "Click")
    End Sub

    Protected Shared Sub Key(c As Control, k As Keys)
        Raise(c, "KeyUp", New KeyEventArgs(k))
    End Sub

    ''' <summary>
    ''' Answers the newest box, once the tick has returned: a box that the answer opens in turn
    ''' is then answered by a later tick.
    ''' </summary>
    Private Sub Watch_Tick(sender As Object, e As EventArgs) Handles Watch.Tick
        Dim box = Application.OpenForms.OfType(Of Form)().LastOrDefault(Function(o) Not TypeOf o Is Form1)
        If Pending OrElse box Is Nothing Then Return
        Boxes.Add(box.Text)
        Pending = True
        box.BeginInvoke(Sub()
                            Pending = False
                            Answer(box)
                        End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Watch.Dispose()
        If F IsNot Nothing Then F.Dispose()
        Environment.CurrentDirectory = Before
        Directory.Delete(Folder, True)
    End Sub
End Class
