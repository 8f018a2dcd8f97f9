''' <summary>The entry side: adding, synonyms, undo, clearing, listing, config, search, about and menu.</summary>
Public Class EntryTest
    Inherits FormTest

    ''' <summary>
    ''' Regex for the tail of every saved line, after the seven word columns: a field holding 1,
    ''' three empty fields, a "dd-dd-dddd dd:dd:dd" timestamp in field 10, and a fixed final field
    ''' that closes the line.
    ''' </summary>
    Private Const Saved As String = "\t1\t\t\t\d\d-\d\d-\d{4} \d\d:\d\d:\d\d\tanna$"

    <Fact>
    Public Sub AfegirAppendsThePairAndEnterInTheSecondFieldSavesToo()
        Open()
        F.TextBox3.Text = "casa" : F.ListBoxCA.SelectedIndex = 1 : F.TextBox4.Text = "edifici"
        ' The German word is padded on purpose; the pattern in the assertions below expects plain
        ' "Haus", so saving trims it.
        F.TextBox1.Text = " Haus " : F.ListBoxDE.SelectedIndex = 2 : F.TextBox2.Text = "Gebäude"
        F.ListBoxCategoria.SelectedIndex = 0
        Click(F.BAfegir)
        ' The first add creates the file: a header line, then the entry, announced by one message
        ' box.
        Assert.Equal(Header, Lines()(0))
        Assert.Matches("^Haus\tdas\tNom\tcasa\tla\tGebäude\tedifici" & Saved, Lines()(1))
        Assert.StartsWith(Now.ToString("dd-MM-yyyy"), Lines()(1).Split(vbTab)(10))
        Assert.Equal({"Fitxer creat:"}, Boxes)
        ' A save empties both word fields and sets the category back to -1.
        Assert.Equal("||-1", F.TextBox1.Text & "|" & F.TextBox3.Text & "|" & F.ListBoxCategoria.SelectedIndex)

        F.TextBox3.Text = "gat" : F.TextBox1.Text = "Katze"
        ' The category was reset to -1 by the last save and is the only field left unset, so this
        ' add is refused and the file keeps two lines.
        Click(F.BAfegir)
        Assert.Equal("No guardat: Falten camps", F.Label1.Text)
        Assert.Equal(2, Lines().Length)

        ' Catalan first (CheckBox3 off): Enter in the Catalan field moves on, in the German one it saves.
        F.ListBoxCategoria.SelectedIndex = 0
        ' With CheckBox3 off, Enter in the Catalan field only moves focus to the German field;
        ' nothing is written yet.
        Key(F.TextBox3, Keys.Enter)
        Assert.True(F.TextBox1.Focused)
        Assert.Equal(2, Lines().Length)
        Key(F.TextBox1, Keys.Enter)
        ' No article was chosen, so columns 1 and 4 are saved empty.
        Assert.Matches("^Katze\t\tNom\tgat\t\t\t" & Saved, Lines()(2))
        Assert.True(F.TextBox3.Focused)

        ' German first: Enter in the Catalan field saves and goes back to the German one.
        F.CheckBox3.Checked = True
        F.TextBox1.Text = "Hund" : F.TextBox3.Text = "gos" : F.ListBoxCategoria.SelectedIndex = 0
        ' With CheckBox3 on, the roles swap: Enter in the Catalan field saves and focus returns to
        ' the German field.
        Key(F.TextBox3, Keys.Enter)
        Assert.Matches("^Hund\t\tNom\tgos\t\t\t" & Saved, Lines()(3))
        Assert.True(F.TextBox1.Focused)
    End Sub

    <Fact>
    Public Sub LeavingAWordFieldTakesItsArticleAndGuessesTheCategory()
        Open()
        ' Each case is "typed|word|article|category": a leading article is split off, and some
        ' typed German words come back capitalised, e.g. "r baum" leaves Baum with der and
        ' category Nom. Some words get no category guess at all.
        Dim german = {"die katze|Katze|die|Nom", "r baum|Baum|der|Nom", "pl. leute|Leute|pl.|Nom", "gehen|gehen||Verb", "schnell|schnell||", "k|k||"}
        Dim catalan = {"la casa|casa|la|", "els gats|gats|els|", "cantar|cantar||Verb", "ou|ou||"}
        For Each side In {(F.TextBox1, F.ListBoxDE, german), (F.TextBox3, F.ListBoxCA, catalan)}
            For Each typed In side.Item3
                Dim want = typed.Split("|"c)
                ' Clearing before every case means each guess starts from empty fields and no
                ' category.
                Click(F.BBorrar)
                side.Item1.Text = want(0)
                Raise(side.Item1, "LostFocus")
                ' The expected three values are compared in order with the word field, the article
                ' list and the category.
                Assert.Equal(want.Skip(1), {side.Item1.Text, side.Item2.Text, F.ListBoxCategoria.Text})
            Next
        Next
        ' A chosen category is kept, and an article makes the first key typed a capital.
        F.ListBoxCategoria.SelectedIndex = 2
        F.TextBox1.Text = "die katze"
        Raise(F.TextBox1, "LostFocus")
        ' Once a category is already chosen, the typed text is left whole and not split into
        ' article and word.
        Assert.Equal("die katze", F.TextBox1.Text)
        F.TextBox1.Text = ""
        F.ListBoxDE.SelectedIndex = 0
        Raise(F.TextBox1, "KeyPress", New KeyPressEventArgs("h"c))
        ' With an article selected, a lowercase first key arrives in the field as a capital.
        Assert.Equal("H", F.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub AfegirSinonimKeepsOneSideForTheNextMeaning()
        ' Lines().Skip(2) further down skips the header and this one preloaded entry.
        Open(Card("Baum", "der", "arbre", "el", 1))
        F.TextBox3.Text = "casa" : F.ListBoxCA.SelectedIndex = 1
        F.TextBox1.Text = "Haus" : F.ListBoxDE.SelectedIndex = 2 : F.ListBoxCategoria.SelectedIndex = 0
        Click(F.BAfegirSinonim)
        ' A synonym save clears only the German side and keeps the Catalan word and article for
        ' the next meaning.
        Assert.Equal("|-1|casa|la", F.TextBox1.Text & "|" & F.ListBoxDE.SelectedIndex & "|" & F.TextBox3.Text & "|" & F.ListBoxCA.Text)
        F.TextBox1.Text = "Heim"
        Click(F.BAfegirSinonim)
        F.CheckBox3.Checked = True
        F.TextBox1.Text = "Heim" : F.TextBox3.Text = "llar"
        Click(F.BAfegirSinonim)
        ' With CheckBox3 on, it is the Catalan side that is cleared while the German word stays.
        Assert.Equal("Heim||-1", F.TextBox1.Text & "|" & F.TextBox3.Text & "|" & F.ListBoxCA.SelectedIndex)
        Assert.Equal({"Haus casa", "Heim casa", "Heim llar"}, Lines().Skip(2).Select(Function(l) l.Split(vbTab)(0) & " " & l.Split(vbTab)(3)))
        F.TextBox3.Text = " "
        ' A Catalan field holding only a space counts as missing: the file stays at five lines
        ' (header, preloaded entry, three synonyms) and no box appears.
        Click(F.BAfegirSinonim)
        Assert.Equal("No guardat: Falten camps", F.Label1.Text)
        Assert.Equal(5, Lines().Length)
        Assert.Empty(Boxes)
    End Sub

    <Fact>
    Public Sub DesferTakesBackTheLastLineIntoTheFields()
        Dim first = Card("Haus", "das", "casa", "la", 1)
        Open(first, Card("Baum", "der", "arbre", "el", 3, "Nom", "groß", "alt"))
        Dim before = File.ReadAllText(Words)
        ' Undo drops the last line, keeps the file as it was before in Words & ".tmp2.txt", and
        ' loads the removed entry back into every field, notes included.
        Click(F.BDesfer)
        Assert.Equal({Header, first}, Lines())
        Assert.Equal(before, File.ReadAllText(Words & ".tmp2.txt"))
        Assert.Equal("Baum der Nom arbre el groß alt", String.Join(" ", F.TextBox1.Text, F.ListBoxDE.Text, F.ListBoxCategoria.Text, F.TextBox3.Text, F.ListBoxCA.Text, F.TextBox2.Text, F.TextBox4.Text))
        Assert.Equal("Entrada recuperada", F.Label1.Text)

        File.Delete(Words)
        ' With no word file, undo fails and reports through one message box.
        Click(F.BDesfer)
        Assert.Equal({"Desfer:"}, Boxes)
    End Sub

    <Fact>
    Public Sub BorrarClearsEveryField()
        Open()
        F.TextBox1.Text = "Haus" : F.TextBox2.Text = "a" : F.TextBox3.Text = "casa" : F.TextBox4.Text = "b"
        F.ListBoxDE.SelectedIndex = 2 : F.ListBoxCA.SelectedIndex = 1 : F.ListBoxCategoria.SelectedIndex = 0
        Click(F.BBorrar)
        ' Four empty texts and three indices of -1 concatenate to "-1-1-1".
        Assert.Equal("-1-1-1", F.TextBox1.Text & F.TextBox2.Text & F.TextBox3.Text & F.TextBox4.Text & F.ListBoxDE.SelectedIndex & F.ListBoxCA.SelectedIndex & F.ListBoxCategoria.SelectedIndex)
        Assert.True(F.TextBox3.Focused)
    End Sub

    <Fact>
    Public Sub LlistatShowsTheFileAndGuardarWritesTheEditBackAfterOk()
        Open(Card("Haus", "das", "casa", "la", 1))
        Dim before = File.ReadAllText(Words)
        ' Button1 loads the file verbatim into the listing box.
        Click(F.Button1)
        Assert.Equal(before, F.TextBoxLlistat.Text)
        F.TextBoxLlistat.Text = before.Replace("casa", "llar")
        ' Reply chooses the answer to the confirmation; Cancel must leave the file unchanged,
        ' while OK writes the edited text back.
        Reply = "Cancel"
        Click(F.BGuardar)
        Assert.Equal(before, File.ReadAllText(Words))
        Reply = "OK"
        Click(F.BGuardar)
        Assert.Equal(before.Replace("casa", "llar"), File.ReadAllText(Words))
        Assert.Equal({"Guardar:", "Guardar:"}, Boxes)
    End Sub

    <Fact>
    Public Sub ConfigIsSavedForTheNextStartAndItsBoxesMoveTheFields()
        Open()
        File.WriteAllText("altres.txt", "")
        Dim chosen = Path.GetFullPath("altres.txt"), plain = Answer
        ' For the box whose ComboBox shows the current or chosen path, this handler clicks
        ' "Personal", types the chosen path and presses Open; every other box goes to the earlier
        ' handler.
        Answer = Sub(box)
                     Dim name = box.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Text = Words OrElse c.Text = chosen)
                     If name Is Nothing Then plain(box) : Return
                     Raise(box.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control)).First(Function(c) c.Text = "Personal"), "Click")
                     name.Text = chosen
                     box.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                 End Sub
        Click(F.BExplorar)
        Assert.Equal(chosen, F.TextBoxConfig0.Text)

        F.CheckBox3.Checked = True
        F.CheckBox4.Checked = True
        ' With both boxes checked, the German field sits above the Catalan one (40 against 112).
        Assert.Equal("40 112 34 120", String.Join(" ", F.TextBox1.Top, F.TextBox3.Top, F.Panel2.Top, F.Panel1.Top))
        F.CheckBox1.Checked = True
        F.CheckBox2.Checked = False
        F.TabControl1.SelectedIndex = 4
        ' On tab 4, CheckBox1 on with CheckBox2 off hides Panel3 and shows Panel4.
        Assert.Equal("False True", F.Panel3.Visible & " " & F.Panel4.Visible)
        F.TextBoxConfig1.Text = "2" : F.TextBoxConfig2.Text = "3" : F.TextBoxConfig3.Text = "joan" : F.TextBoxConfig4.Text = "clau"
        Click(F.Button2)
        F.Dispose()

        ' A fresh form must read back the values Button2 saved and apply the layout of CheckBox3
        ' and CheckBox4 at startup.
        Show()
        Dim config = String.Join(" ", F.TextBoxConfig1.Text, F.TextBoxConfig2.Text, F.TextBoxConfig3.Text, F.TextBoxConfig4.Text, F.CheckBox1.Checked, F.CheckBox2.Checked, F.CheckBox3.Checked, F.CheckBox4.Checked)
        Assert.Equal("2 3 joan clau True False True True", config)
        Assert.Equal(chosen, F.TextBoxConfig0.Text)
        Assert.Equal("40 34", F.TextBox1.Top & " " & F.Panel2.Top)
        F.CheckBox3.Checked = False
        F.CheckBox4.Checked = False
        Assert.Equal("120 32 122 32", String.Join(" ", F.TextBox1.Top, F.TextBox3.Top, F.Panel2.Top, F.Panel1.Top))
        Assert.Contains("Open", Boxes)
    End Sub

    ''' <summary>
    ''' Selects the language radio button, types the query, runs the search by Enter or by the
    ''' button, and returns the results text.
    ''' </summary>
    Private Function Search(text As String, side As RadioButton, Optional enter As Boolean = False) As String
        side.Checked = True
        F.TCerca.Text = text
        If enter Then Key(F.TCerca, Keys.Enter) Else Click(F.BCerca)
        Return F.TResultats.Text
    End Function

    <Fact>
    Public Sub CercaListsTheMatchingPairs()
        Open(Card("Mädchen", "das", "noia", "la", 1), "", "Tisch", Card("Haus", "das", "casa", "la", 2, "Nom", "Gebäude"), Card("Lied", "das", "cançó", "la", 1, "Nom", "", "música"))
        ' With character folding on by default, "Maedchen" finds "Mädchen"; each result line is
        ' category, Catalan with article, then German with article.
        Assert.Equal("Nom" & vbTab & "la noia" & vbTab & "das Mädchen" & vbCrLf, Search("Maedchen", F.RDe))
        Assert.Equal("Nom" & vbTab & "das Lied" & vbTab & "la cançó (música)" & vbCrLf, Search("canco", F.RCa, True))
        ' Short lines, as the Llistat tab can leave them, are searched with their missing fields empty.
        Assert.Equal(vbTab & "Tisch" & vbTab & vbCrLf, Search("tisch", F.RTot))

        File.Delete(Words)
        Search("Haus", F.RDe)
        ' A missing file ends the search with a single error box.
        Assert.Single(Boxes)
    End Sub

    <Fact>
    Public Sub CercaIsLooseOrExactAndFoldsCharactersOnlyWhenAsked()
        Open(Card("Haus", "das", "casa", "la", 2, "Nom", "Gebäude"), Card("Hausaufgabe", "die", "deures", "els", 1), Card("bleiben", "", "quedar", "", 1, "Verb"))
        Dim haus = "Nom" & vbTab & "das Haus (Gebäude)" & vbTab & "la casa" & vbCrLf
        ' Loose search plus folding finds "HAEUS" inside both Haus and Hausaufgabe, ignoring case.
        Assert.Equal(haus & "Nom" & vbTab & "die Hausaufgabe" & vbTab & "els deures" & vbCrLf, Search("HAEUS", F.RTot))
        Assert.Equal("Verb" & vbTab & "bleiben" & vbTab & "quedar" & vbCrLf, Search("quedar", F.RCa))
        F.CFlexibleCaracters.Checked = False
        Assert.Equal("", Search("Haeus", F.RTot))
        F.CFlexibleCerca.Checked = False
        ' In exact mode "haus" equals only the whole Haus field, and "Casa" matches column 3
        ' case-insensitively; "hau" fills no whole field, so it finds nothing.
        Assert.Equal(haus, Search("haus", F.RTot))
        Assert.Equal(haus, Search("Casa", F.RTot))
        Assert.Equal("", Search("hau", F.RDe))
    End Sub

    <Fact>
    Public Sub TheAboutLinkOpensTheDictionarysAddress()
        Open()
        Raise(F.LinkLabel1, "LinkClicked", New LinkLabelLinkClickedEventArgs(F.LinkLabel1.Links(0)))
        Dim waited = 0
        ' Shell returns before the launched process writes its log, so this polls every 100 ms
        ' until the log is non-empty, giving up after 101 waits.
        Do Until File.Exists("explorer.log") AndAlso File.ReadAllText("explorer.log") <> "" OrElse waited > 100
            Threading.Thread.Sleep(100) : waited += 1
        Loop
        Assert.Equal("explorer: http://wordbook.example", File.ReadAllText("explorer.log").Trim())
    End Sub

    <Fact>
    Public Sub MenuAndTabButtonsOpenTheirTabsAndSortirEnds()
        Open(Card("Haus", "das", "casa", "la", 1))
        ' Each menu item and button maps to a fixed tab index; MenuItem2 closes and disposes the
        ' form without any message box.
        F.MenuItem6.PerformClick() : Assert.Equal(3, F.TabControl1.SelectedIndex)
        F.MenuItem5.PerformClick() : Assert.Equal(0, F.TabControl1.SelectedIndex)
        Click(F.Button3) : Assert.Equal(3, F.TabControl1.SelectedIndex)
        F.MenuItem7.PerformClick() : Assert.Equal(5, F.TabControl1.SelectedIndex)
        F.MenuItem5.PerformClick()
        Click(F.Button5) : Assert.Equal(5, F.TabControl1.SelectedIndex)
        F.MenuItem4.PerformClick() : Assert.Equal(6, F.TabControl1.SelectedIndex)
        F.MenuItem2.PerformClick()
        Assert.True(F.IsDisposed)
        Assert.Empty(Boxes)
    End Sub
End Class
