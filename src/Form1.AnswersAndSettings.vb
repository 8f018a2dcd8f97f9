' Handles answering, reviewing and settings on the flashcard form, all working on one
' tab-separated data file whose path is in TextBoxConfig0. Fields 0 to 6 of a row hold two terms,
' their articles, a category and two notes, and field 7 holds a level from 1 to 5. BSi_Click and
' BNo_Click call Modificar to move answered cards up or down a level, then step the shared
' position gTargetaActual back before showing the next card. BDesfer_Click puts the last stored
' row back into the input boxes. Both rewrites write a ".tmp.txt" copy first and then rotate it
' in, keeping the previous file as ".tmp2.txt". Form1_Load reads the settings and per-level dates
' from a fixed config file, and the other handlers move or hide panels, tidy typed terms and
' format result rows.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub TabPage3_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage3.EnabledChanged

    End Sub

    Private Sub TabPage5_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage5.EnabledChanged

    End Sub

    ''' <summary>
    ''' Streams the data file and counts the lines whose field 7 equals gNivell. It changes the
    ''' level of gNAlternatives + 1 consecutive cards of that level, starting at position
    ''' gTargetaActual(gNivell), and copies every other line unchanged. For each changed card,
    ''' gTargetesTotal moves one count from the old level to the new one.
    ''' </summary>
    Private Sub Modificar(ByVal Correcte As Boolean)
        'on que Correcte = si és cert la targeta passa d'un nivell a una de superió, si és fals a un de inferior

        Dim ar() As String
        Dim i As Long
        Dim TextLinia As String
        Dim v As Long
        Dim Sr As System.IO.StreamReader
        Dim Sw As System.IO.StreamWriter
        Dim j As Long

        Try
            Sr = System.IO.File.OpenText(TextBoxConfig0.Text)
            j = 0 'comptar la línia a la que som
            Sw = System.IO.File.CreateText(TextBoxConfig0.Text & ".tmp.txt")

            For i = 0 To gNAlternatives
                ' Positions are 1-based: j reaches gTargetaActual(gNivell) just as the wanted card
                ' is read, so that line is held back here and written, changed, below. For
                ' position 3, every line up to the third card of this level is copied, and the
                ' loop stops with that card in ar.
                While Sr.Peek() >= 0 And j < gTargetaActual(gNivell)

                    TextLinia = Sr.ReadLine
                    ar = Split(TextLinia, vbTab)
                    'comptar les targetes a cada nivell
                    Try
                        v = Val(ar(7))
                    Catch ex As Exception
                        v = 0
                    End Try
                    If v = gNivell Then j = j + 1

                    'escriure les necessàries fins a la que hi ha de canviar el n.
                    If j < gTargetaActual(gNivell) Then
                        Sw.WriteLine(TextLinia)
                    End If
                End While


                'escriure la linia de la targeta a canviar:
                If j = gTargetaActual(gNivell) Then
                    If Correcte = True Then
                        'passar a dalt
                        Try
                            v = Val(TextBoxConfig1.Text)
                        Catch ex As Exception
                            v = 0
                        End Try

                        ' Raises the level by the step in TextBoxConfig1, capped at 5. For
                        ' example, level 4 with step 2 gives 6, which is stored as 5.
                        If ar(7) + v > 5 Then
                            ar(7) = 5
                        Else
                            ar(7) = ar(7) + v
                        End If
                    Else
                        'passar a baix
                        Try
                            v = Val(TextBoxConfig2.Text)
                        Catch ex As Exception
                            v = 0
                        End Try

                        ' Lowers the level by the step in TextBoxConfig2, with a floor of 1. For
                        ' example, level 2 with step 3 gives -1, which is stored as 1.
                        If ar(7) - v <= 0 Then
                            ar(7) = 1
                        Else
                            ar(7) = ar(7) - v
                        End If

                    End If

                    'quitar una targeta del nivell
                    gTargetesTotal(gNivell) = gTargetesTotal(gNivell) - 1
                    'afegir 1 a un nou nivell
                    gTargetesTotal(ar(7)) = gTargetesTotal(ar(7)) + 1
                    Sw.WriteLine(Join(ar, vbTab))
                End If

                ' Advancing the position makes the next pass of the While loop read on to the next
                ' card of the same level, so the For loop's passes each touch a different card in
                ' file order.
                gTargetaActual(gNivell) = gTargetaActual(gNivell) + 1
            Next

            ' After the loop the counter is one past the last changed card, and this step back
            ' leaves it on that card.
            gTargetaActual(gNivell) = gTargetaActual(gNivell) - 1

            ' Copies everything after the last changed card as it is, so the later lines keep
            ' their order.
            Sw.Write(Sr.ReadToEnd)
            Sr.Close()
            Sw.Flush()
            Sw.Close()

            ' File.Move throws when its target exists, so any older backup is deleted first. The
            ' original becomes the .tmp2.txt backup before the new copy takes its name, so a
            ' failure anywhere earlier in the Try leaves the data file as it was.
            If System.IO.File.Exists(TextBoxConfig0.Text & ".tmp2.txt") Then
                System.IO.File.Delete(TextBoxConfig0.Text & ".tmp2.txt")
            End If
            System.IO.File.Move(TextBoxConfig0.Text, TextBoxConfig0.Text & ".tmp2.txt")
            System.IO.File.Move(TextBoxConfig0.Text & ".tmp.txt", TextBoxConfig0.Text)

        Catch ex As Exception
            ' Releases whichever streams were opened before the failure.
            If Not Sr Is Nothing Then Sr.Close()
            If Not Sw Is Nothing Then Sw.Close()
            Beep()
            MsgBox("Error amb el fitxer de la base de Dades.")
        End Try

    End Sub


    Private Sub BSi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSi.Click
        ' Acts only while this level still holds cards. A card at level 5 cannot rise, so it only
        ' gets a message and the position stays put.
        If gTargetesTotal(gNivell) > 0 Then
            If gNivell >= 5 Then
                MsgBox("Aquesta paraula ja estava a l'últim nivell.", MsgBoxStyle.Information, "Felicitats !")
            Else
                Modificar(True)
                ' Modificar left the counter gNAlternatives past the answered card, and the
                ' answered cards have left this level, so the next card now stands at its position.
                gTargetaActual(gNivell) = gTargetaActual(gNivell) - gNAlternatives

                SeguentTargeta()
            End If
        End If

        ' Tested again after the move, so answering the last card of a level sends the user to tab
        ' 3.
        If gTargetesTotal(gNivell) = 0 Then
            'de moment tornem a l'inici
            'o enviem una notificació
            TabControl1.SelectedIndex = 3
        End If
    End Sub

    Private Sub BNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNo.Click
        If gTargetesTotal(gNivell) > 0 Then
            ' Mirrors BSi_Click with level 1 as the floor, followed by the same step back by
            ' gNAlternatives.
            If gNivell <= 1 Then
                MsgBox("Aquesta paraula ja estava al primer nivell.", MsgBoxStyle.Information, "Malament !")
            Else
                Modificar(False)
                gTargetaActual(gNivell) = gTargetaActual(gNivell) - gNAlternatives

                SeguentTargeta()
            End If
        End If

        If gTargetesTotal(gNivell) = 0 Then
            'de moment tornem a l'inici
            TabControl1.SelectedIndex = 3
        End If

    End Sub

    Private Sub BCarregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label3_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.ParentChanged

    End Sub

    ''' <summary>
    ''' Tab 3 is also where the answer buttons go when a level runs out of cards.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TabControl1.SelectedIndex = 3

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        TabControl1.SelectedIndex = 0

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        TabControl1.SelectedIndex = 3

    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        'sortir a windows
        Application.Exit()

    End Sub


    Private Sub Panel4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel4.GotFocus

    End Sub

    ''' <summary>
    ''' Clicking Panel4 or Label8 hides Panel4, and clicking Panel1 or any of its labels shows it
    ''' again.
    ''' </summary>
    Private Sub Panel4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel4.Click, Label8.Click
        Panel4.Visible = False

    End Sub

    Private Sub Panel1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.GotFocus

    End Sub

    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click, LData.Click, LNivell.Click, LCom1.Click, LMot1.Click
        Panel4.Visible = True

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Steps back one position within the current level, never below position 1, and then calls
        ' SeguentTargeta.
        If gTargetesTotal(gNivell) > 0 Then
            If gTargetaActual(gNivell) > 1 Then
                gTargetaActual(gNivell) = gTargetaActual(gNivell) - 1

                SeguentTargeta()
            End If
        End If

    End Sub

    Private Sub BAfegirSinonim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAfegirSinonim.Click
        'Atenció: comprovar-ne que els valors estan rellenats!
        TextBox1.Text = Trim(TextBox1.Text)
        TextBox3.Text = Trim(TextBox3.Text)

        ' Guardar runs only when both terms and a category are set. Because of the trims above,
        ' input made only of spaces counts as empty.
        If TextBox1.Text <> "" And TextBox3.Text <> "" And ListBoxCategoria.SelectedIndex >= 0 Then
            Guardar()
            ' CheckBox3 decides which side is kept for the next entry. When checked, the TextBox1
            ' side stays and the TextBox3 side is cleared; when unchecked, the reverse happens.
            ' This lets several counterparts be entered for one term.
            If CheckBox3.Checked = True Then
                TextBox3.Text = ""
                TextBox4.Text = ""

                ListBoxCA.SelectedIndex = -1

                'Canviant terme dins la mateixa txb
                TextBox3.Focus() 'no selected
            Else
                TextBox1.Text = ""
                TextBox2.Text = ""
                ListBoxDE.SelectedIndex = -1

                'Canviant terme dins la mateixa txb
                TextBox1.Focus() 'no selected
            End If
        Else
            'No guardat
            Beep()
            Label1.Text = "No guardat: Falten camps"
            ' Focus goes to TextBox1 only when CheckBox3 is checked and TextBox3 is empty; in
            ' every other case it goes to TextBox3.
            If CheckBox3.Checked = True And TextBox3.Text = "" Then
                TextBox1.Focus()

            Else
                TextBox3.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Runs only when the box is empty or all its text is selected, which is the first key of a
        ' new term.
        If Len(TextBox1.Text) = 0 Or TextBox1.SelectionLength = Len(TextBox1.Text) Then
            'si el text ja està establert pasar a majúscules
            If (ListBoxDE.SelectedIndex >= 0 Or ListBoxCategoria.SelectedIndex = 0) And Not Char.IsControl(e.KeyChar) Then

                ' The key is written upper-cased by hand, and e.Handled stops the default
                ' insertion so the character does not appear twice. The caret moves to the end so
                ' typing continues after it.
                TextBox1.Text = UCase(e.KeyChar)
                TextBox1.SelectionStart = Len(TextBox1.Text)
                e.Handled = True

            End If
        End If

    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Swaps the vertical order of the two entry groups by moving one group up 80 pixels and
        ' the other down 80. The opposite toggle cancels these offsets exactly, so the layout
        ' stays right only if the handler runs once per real change.
        If CheckBox3.Checked = True Then
            TextBox1.Top = TextBox1.Top - 80
            TextBox2.Top = TextBox2.Top - 80
            ListBoxDE.Top = ListBoxDE.Top - 80

            TextBox3.Top = TextBox3.Top + 80
            TextBox4.Top = TextBox4.Top + 80
            ListBoxCA.Top = ListBoxCA.Top + 80
        Else
            TextBox1.Top = TextBox1.Top + 80
            TextBox2.Top = TextBox2.Top + 80
            ListBoxDE.Top = ListBoxDE.Top + 80

            TextBox3.Top = TextBox3.Top - 80
            TextBox4.Top = TextBox4.Top - 80
            ListBoxCA.Top = ListBoxCA.Top - 80
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        'amagar el 3r panell
        Panel3.Visible = Not CheckBox1.Checked

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        'amagar el 4 panell
        Panel4.Visible = Not CheckBox2.Checked

    End Sub

    Private Sub TabPage1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.EnabledChanged

    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        'Amagar el primer panell i pujar els altres:
        If CheckBox4.Checked = True Then
            ' Uses the same pattern with 88 pixels: Panel2 and Panel3 move up while Panel1 and
            ' Panel4 move down, and unchecking undoes it.
            Panel2.Top = Panel2.Top - 88
            Panel3.Top = Panel3.Top - 88
            Panel1.Top = Panel1.Top + 88
            Panel4.Top = Panel4.Top + 88
        Else
            Panel2.Top = Panel2.Top + 88
            Panel3.Top = Panel3.Top + 88
            Panel1.Top = Panel1.Top - 88
            Panel4.Top = Panel4.Top - 88
        End If
    End Sub


    Private Sub BExplorar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BExplorar.Click
        OpenFileDialog1.InitialDirectory = "c:\"
        OpenFileDialog1.FileName = TextBoxConfig0.Text


        ' Whatever FileName holds after the dialog closes is copied back as the data file path.
        OpenFileDialog1.ShowDialog()
        TextBoxConfig0.Text = OpenFileDialog1.FileName

    End Sub

    Private Sub Label8_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.ParentChanged

    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        ' Mid with start Len - 1 and length 2 takes the last two characters. For "parlar" (length
        ' 6) it starts at position 5 and gets "ar".
        If Len(TextBox3.Text) > 2 Then
            'categoria
            If Mid(TextBox3.Text, Len(TextBox3.Text) - 1, 2) = "ar" Or _
               Mid(TextBox3.Text, Len(TextBox3.Text) - 1, 2) = "er" Or _
               Mid(TextBox3.Text, Len(TextBox3.Text) - 1, 2) = "re" Or _
               Mid(TextBox3.Text, Len(TextBox3.Text) - 1, 2) = "ir" Then

                'Cliquem la categoria verb, si no n'hi havia cap
                'i només si ho és
                If ListBoxCategoria.SelectedIndex < 0 Then
                    ' Index 1 is preset only when no category is chosen yet, so a category picked
                    ' by hand is not overwritten.
                    ListBoxCategoria.SelectedIndex = 1
                End If

            End If

            ' A leading article moves out of the text into ListBoxCA: "la casa" selects index 1
            ' and leaves "casa". Testing "el " first cannot catch "els ", whose third character is
            ' "s", not a space.
            If Mid(TextBox3.Text, 1, 3) = "el " Then
                ListBoxCA.SelectedIndex = 0
                TextBox3.Text = Mid(TextBox3.Text, 4)
            ElseIf Mid(TextBox3.Text, 1, 3) = "la " Then
                ListBoxCA.SelectedIndex = 1
                TextBox3.Text = Mid(TextBox3.Text, 4)
            ElseIf Mid(TextBox3.Text, 1, 4) = "els " Then
                ListBoxCA.SelectedIndex = 2
                TextBox3.Text = Mid(TextBox3.Text, 5)
            ElseIf Mid(TextBox3.Text, 1, 4) = "les " Then
                ListBoxCA.SelectedIndex = 3
                TextBox3.Text = Mid(TextBox3.Text, 5)
            End If


        End If
    End Sub

    Private Sub BDesfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDesfer.Click
        Dim Sr As System.IO.StreamReader
        Dim Sw As System.IO.StreamWriter
        Dim TextLinia As String
        Dim ar() As String
        'recupera el darrer element afegit a les dades (una fila-targeta)

        'a diferència de la modificació no desfà el valor dels comptadors pq.
        ' si se suprimeix la targeta d'un nivell, no canvia la targeta a la qual se1està.

        'Fixar els camps i el nivell sense guardar
        Try
            Sr = System.IO.File.OpenText(TextBoxConfig0.Text)
            'L'última targeta :
            Sw = System.IO.File.CreateText(TextBoxConfig0.Text & ".tmp.txt")

            ' Peek after ReadLine shows whether another line follows, so every line but the last
            ' is copied. A three-line file yields two lines, and the loop ends with the last line
            ' still in TextLinia.
            While Sr.Peek() >= 0

                TextLinia = Sr.ReadLine

                If Sr.Peek() >= 0 Then Sw.WriteLine(TextLinia)
            End While

            ar = Split(TextLinia, vbTab)
            ' Fields 0 to 6 go back into the same controls they map to; field 7, the level, is
            ' dropped with the row.
            TextBox1.Text = ar(0)
            ListBoxDE.Text = ar(1)
            ListBoxCategoria.Text = ar(2)
            TextBox3.Text = ar(3)
            ListBoxCA.Text = ar(4)
            TextBox2.Text = ar(5)
            TextBox4.Text = ar(6)

            Sr.Close()
            Sw.Flush()
            Sw.Close()

            If System.IO.File.Exists(TextBoxConfig0.Text & ".tmp2.txt") Then
                System.IO.File.Delete(TextBoxConfig0.Text & ".tmp2.txt")
            End If
            ' Uses the same rotation as Modificar: the previous file becomes the .tmp2.txt backup
            ' and the shortened copy takes its name.
            System.IO.File.Move(TextBoxConfig0.Text, TextBoxConfig0.Text & ".tmp2.txt")
            System.IO.File.Move(TextBoxConfig0.Text & ".tmp.txt", TextBoxConfig0.Text)

            Label1.Text = "Entrada recuperada"

        Catch ex As Exception
            MsgBox("No es pot recuperar l'ultima targeta enregistrada", , "Desfer:")
            If Not Sr Is Nothing Then Sr.Close()
            If Not Sw Is Nothing Then Sw.Close()
        End Try

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Sr As System.IO.StreamReader

        Try
            ' The order of these reads defines the config format: data path, up step, down step,
            ' two more settings, four check-box states, then the five level dates.
            Sr = System.IO.File.OpenText("c:\targetesconfig.txt")
            TextBoxConfig0.Text = Sr.ReadLine
            TextBoxConfig1.Text = Sr.ReadLine
            TextBoxConfig2.Text = Sr.ReadLine
            TextBoxConfig3.Text = Sr.ReadLine
            TextBoxConfig4.Text = Sr.ReadLine
            ' These lines are converted to Boolean implicitly, so each must read as a Boolean such
            ' as "True". Anything else throws and falls into the Catch.
            CheckBox1.Checked = Sr.ReadLine
            CheckBox2.Checked = Sr.ReadLine

            Dim BoolTry As Boolean

            BoolTry = Sr.ReadLine
            ' Assigning only on a difference keeps the offset handlers from running unless the
            ' state really changes.
            If BoolTry <> CheckBox3.Checked Then CheckBox3.Checked = BoolTry

            BoolTry = Sr.ReadLine
            If BoolTry <> CheckBox4.Checked Then CheckBox4.Checked = BoolTry

            gDataNivell(0) = Sr.ReadLine
            gDataNivell(1) = Sr.ReadLine
            gDataNivell(2) = Sr.ReadLine
            gDataNivell(3) = Sr.ReadLine
            gDataNivell(4) = Sr.ReadLine

            Sr.Close()
        Catch ex As Exception
            If Not Sr Is Nothing Then Sr.Close()
            ' Any failure, including a missing file, resets all five level dates to now. Settings
            ' read before the failure stay in their controls.
            gDataNivell(0) = Now
            gDataNivell(1) = Now
            gDataNivell(2) = Now
            gDataNivell(3) = Now
            gDataNivell(4) = Now

            MsgBox("No existeix encara cap configuració. A la pestanya Configuració establiu els paràmetres de configuració i cliqueu a guardar.")

        End Try

        'Mostrar l'última actualització
        LData1.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(0), Now) & ") " & Format(gDataNivell(0), "d-M-yy HH:mm")
        ' Like LData1, each label shows the whole days since that level's date in brackets, then
        ' the date as d-M-yy HH:mm. A fallback date of now shows "(0)".
        LData2.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(1), Now) & ") " & Format(gDataNivell(1), "d-M-yy HH:mm")
        LData3.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(2), Now) & ") " & Format(gDataNivell(2), "d-M-yy HH:mm")
        LData4.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(3), Now) & ") " & Format(gDataNivell(3), "d-M-yy HH:mm")
        LData5.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(4), Now) & ") " & Format(gDataNivell(4), "d-M-yy HH:mm")

        'activar per defecte la primera entrada de dades:
        Label1.Text = "Introduiu nova entrada"

        'Aquí és a la inversa:
        If CheckBox3.Checked = True Then TextBox1.Focus() Else TextBox3.Focus()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TabControl1.SelectedIndex = 5
    End Sub

    ''' <summary>
    ''' Folds a term into a loose form: it lower-cases the text, turns the ae/oe/ue digraphs and
    ''' umlauts into the plain vowel, and turns ß into ss. "Maedchen" and "Mädchen" both become
    ''' "madchen", and the digraph rule also shortens ordinary spellings, so "neue" becomes "neu".
    ''' </summary>
    Public Function flexibleDe(ByVal Texte As String)
        Texte = LCase(Texte)
        Texte = Replace(Texte, "ae", "a")
        Texte = Replace(Texte, "oe", "o")
        Texte = Replace(Texte, "ue", "u")
        Texte = Replace(Texte, "ä", "a")
        Texte = Replace(Texte, "ö", "o")
        Texte = Replace(Texte, "ü", "u")
        Texte = Replace(Texte, "ß", "ss")

        Return Texte
    End Function

    ''' <summary>
    ''' Does the same for the other side: it lower-cases the text, drops grave, acute and diaeresis
    ''' accents, turns ç into c and the middle dot into a period. "Col·lecció" becomes "col.leccio".
    ''' </summary>
    Public Function flexibleCa(ByVal Texte As String)
        Texte = LCase(Texte)
        Texte = Replace(Texte, "à", "a")
        Texte = Replace(Texte, "è", "e")
        Texte = Replace(Texte, "é", "e")
        Texte = Replace(Texte, "í", "i")
        Texte = Replace(Texte, "ò", "o")
        Texte = Replace(Texte, "ó", "o")
        Texte = Replace(Texte, "ú", "u")
        Texte = Replace(Texte, "ï", "i")
        Texte = Replace(Texte, "ü", "u")
        Texte = Replace(Texte, "ç", "c")
        Texte = Replace(Texte, "·", ".")

        Return Texte
    End Function

    ''' <summary>
    ''' Appends one tab-separated row to TResultats with the category first; RDe decides which term
    ''' comes second. With fields Haus, das, n, casa, la and RDe checked, the row reads "n", "la
    ''' casa", "das Haus", separated by tabs.
    ''' </summary>
    Public Function afegirResultat(ByVal Resultat As String)
        Dim R() As String

        ' A line with fewer than seven tab-separated fields gets the missing ones empty. Articles
        ' get a trailing space and notes go in brackets.
        R = Split(Resultat, vbTab)
        If UBound(R) < 6 Then ReDim Preserve R(6)

        R(1) = Trim(R(1))
        If R(1) <> "" Then R(1) = R(1) & " "
        R(4) = Trim(R(4))
        If R(4) <> "" Then R(4) = R(4) & " "
        R(5) = Trim(R(5))
        If R(5) <> "" Then R(5) = " (" & R(5) & ")"
        R(6) = Trim(R(6))
        If R(6) <> "" Then R(6) = " (" & R(6) & ")"

        If RDe.Checked = True Then
            'Mostrem la matèria catalana al davant
            TResultats.Text = TResultats.Text & R(2) & vbTab & R(4) & R(3) & R(6) & vbTab & R(1) & R(0) & R(5) & vbCrLf

        Else
            TResultats.Text = TResultats.Text & R(2) & vbTab & R(1) & R(0) & R(5) & vbTab & R(4) & R(3) & R(6) & vbCrLf

        End If
    End Function

End Class
