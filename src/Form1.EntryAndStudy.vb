' Keeps a tab-separated word-card file. The entry tab appends one row per word pair through
' Guardar, the listing tab loads and rewrites the whole file, and the study tab walks the cards of
' one level. Shared state sits in the g-prefixed fields: gTargetesTotal holds per-level counts
' rebuilt when tab 3 opens, gNivell picks the level, gTargetaActual(gNivell) is the 1-based
' position within it, and gNAlternatives counts rows merged into the shown card. The level buttons
' set gNivell and select tab 4, whose handler calls SeguentTargeta; BSeguent advances the position
' before calling it again.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter here saves only when CheckBox3 is unchecked, which makes TextBox1 the second field
    ''' typed; in both modes Enter moves focus to TextBox3. Unlike BAfegir, the texts are not
    ''' trimmed before the check.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.Enter Then
            If CheckBox3.Checked = False Then
                If TextBox1.Text <> "" And TextBox3.Text <> "" And ListBoxCategoria.SelectedIndex >= 0 Then
                    Guardar()
                    EsborrarCamps()
                End If
            End If
            TextBox3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of TextBox1_KeyUp: with CheckBox3 checked, TextBox3 is typed last, so Enter here
    ''' saves and focus returns to TextBox1 for the next pair.
    ''' </summary>
    Private Sub TextBox3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        If e.KeyCode = Keys.Enter Then
            If CheckBox3.Checked Then
                If TextBox1.Text <> "" And TextBox3.Text <> "" And ListBoxCategoria.SelectedIndex >= 0 Then
                    Guardar()
                    EsborrarCamps()
                End If
            End If
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Appends one row to the file named in TextBoxConfig0. Columns by index: 0 DE word, 1 DE list
    ''' choice, 2 category, 3 CA word, 4 CA list choice, 5 and 6 the two comments, 7 level, 8 and 9
    ''' empty, 10 timestamp, 11 user. SeguentTargeta and the tab-3 counter read these same indexes,
    ''' so the order must stay fixed.
    ''' </summary>
    Private Sub Guardar()
        Dim fitxername As String = TextBoxConfig0.Text
        Dim sWriter As StreamWriter

        'StreamWriter de guardar
        If Not File.Exists(fitxername) Then
            ' The header's column 7 holds "Nivell", which Val turns into 0, so the header row is
            ' never counted as a card at any level.
            sWriter = File.CreateText(fitxername)
            sWriter.WriteLine("DE" & vbTab & "Art" & vbTab & "Kat." & vbTab & "CA" & vbTab & "Art" & vbTab & "Coment1" & vbTab & "Coment2" & vbTab & "Nivell" & vbTab & vbTab & vbTab & "Data" & vbTab & "Usuari")
            sWriter.Flush()
            sWriter.Close()
            MsgBox("Creat fitxer de Base de Dades nou, ja que fitxer encara no existia.", MsgBoxStyle.OkOnly, "Fitxer creat:")
        End If
        sWriter = File.AppendText(fitxername)


        ' Every new row starts at level 1. Each date part is padded to at least two digits, giving
        ' day-month-year hour:minute:second, and the year keeps all its digits because "00" only
        ' sets a minimum width; column 10 is later parsed back with CDate.
        sWriter.WriteLine(TextBox1.Text & vbTab & ListBoxDE.Text & vbTab & ListBoxCategoria.Text & vbTab & TextBox3.Text & vbTab & ListBoxCA.Text & vbTab & TextBox2.Text & vbTab & TextBox4.Text & vbTab & "1" & vbTab & vbTab & vbTab & Format(Now.Day, "00") & "-" & Format(Month(Now), "00") & "-" & Format(Year(Now), "00") & " " & Format(Hour(Now), "00") & ":" & Format(Minute(Now), "00") & ":" & Format(Second(Now), "00") & vbTab & TextBoxConfig3.Text)
        sWriter.Flush()
        sWriter.Close()

        Me.Label1.Text = "Nova entrada guardada"
    End Sub

    ''' <summary>
    ''' SelectedIndex -1 clears each list's selection; clearing ListBoxCategoria also re-enables the
    ''' prefix shortcuts in TextBox1_LostFocus, which run only while no category is chosen.
    ''' </summary>
    Private Sub EsborrarCamps()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        ListBoxCA.SelectedIndex = -1
        ListBoxDE.SelectedIndex = -1
        ListBoxCategoria.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Trims both word boxes, then saves only when both hold text and a category is chosen;
    ''' otherwise it beeps and reports missing fields, leaving every field as typed. Focus goes to
    ''' whichever word box CheckBox3 makes the first one typed.
    ''' </summary>
    Private Sub BAfegir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAfegir.Click
        TextBox1.Text = Trim(TextBox1.Text)
        TextBox3.Text = Trim(TextBox3.Text)
        If TextBox1.Text <> "" And TextBox3.Text <> "" And ListBoxCategoria.SelectedIndex >= 0 Then
            Guardar()
            EsborrarCamps()
            If CheckBox3.Checked Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If
        Else
            Beep()
            Me.Label1.Text = "No guardat: Falten camps"
            If CheckBox3.Checked Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads the whole file into TextBoxLlistat for editing; a missing or unreadable path lands in
    ''' the handler, which only beeps and shows a message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Mostrar Contingut fitxer
        Try
            Dim ObreixSortir As StreamReader
            ObreixSortir = File.OpenText(TextBoxConfig0.Text)
            TextBoxLlistat.Text = ""
            TextBoxLlistat.Text = ObreixSortir.ReadToEnd()
            ObreixSortir.Close()
        Catch ex As Exception
            Beep()
            MsgBox("Error: No es pot carregar el fitxer de base de dades.")
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GuardarConfig()
    End Sub

    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus

    End Sub

    ''' <summary>
    ''' After confirmation, CreateText truncates the file and writes the listing text back as
    ''' edited, so a row changed or removed in TextBoxLlistat is changed or removed on disk.
    ''' </summary>
    Private Sub BGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGuardar.Click

        If MsgBox("Guardar Canvis segur?", MsgBoxStyle.OkCancel, "Guardar:") = MsgBoxResult.Ok Then

            Dim sw As StreamWriter

            'StreamWriter de guardar
            sw = File.CreateText(TextBoxConfig0.Text)

            sw.Write(TextBoxLlistat.Text)

            sw.Flush()
            sw.Close()

        End If
    End Sub

    ''' <summary>
    ''' Typing shortcuts applied on leaving TextBox1 while no category is chosen: a leading article
    ''' code picks the ListBoxDE entry and is stripped, and the next letter is upper-cased. For "die
    ''' katze" the "die " branch selects index 1 and leaves "Katze".
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        If TextBox1.Text <> "" And ListBoxCategoria.SelectedIndex < 0 Then
            If Mid(TextBox1.Text, 1, 2) = "r " Then
                ' Short codes "r ", "e ", "s ", "pl " and long forms "der ", "die ", "das ", "pl.
                ' " map to indexes 0 to 3; every prefix is compared over its full length, so "pl "
                ' and "pl. " cannot match the same text.
                ListBoxDE.SelectedIndex = 0
                TextBox1.Text = UCase(Mid(TextBox1.Text, 3, 1)) & Mid(TextBox1.Text, 4)

            ElseIf Mid(TextBox1.Text, 1, 2) = "e " Then
                ListBoxDE.SelectedIndex = 1
                TextBox1.Text = UCase(Mid(TextBox1.Text, 3, 1)) & Mid(TextBox1.Text, 4)

            ElseIf Mid(TextBox1.Text, 1, 2) = "s " Then
                ListBoxDE.SelectedIndex = 2
                TextBox1.Text = UCase(Mid(TextBox1.Text, 3, 1)) & Mid(TextBox1.Text, 4)

            ElseIf Mid(TextBox1.Text, 1, 3) = "pl " Then
                ListBoxDE.SelectedIndex = 3
                TextBox1.Text = UCase(Mid(TextBox1.Text, 4, 1)) & Mid(TextBox1.Text, 5)

            ElseIf Mid(TextBox1.Text, 1, 4) = "der " Then
                ListBoxDE.SelectedIndex = 0
                TextBox1.Text = UCase(Mid(TextBox1.Text, 5, 1)) & Mid(TextBox1.Text, 6)

            ElseIf Mid(TextBox1.Text, 1, 4) = "die " Then
                ListBoxDE.SelectedIndex = 1
                TextBox1.Text = UCase(Mid(TextBox1.Text, 5, 1)) & Mid(TextBox1.Text, 6)

            ElseIf Mid(TextBox1.Text, 1, 4) = "das " Then
                ListBoxDE.SelectedIndex = 2
                TextBox1.Text = UCase(Mid(TextBox1.Text, 5, 1)) & Mid(TextBox1.Text, 6)

            ElseIf Mid(TextBox1.Text, 1, 4) = "pl. " Then
                ListBoxDE.SelectedIndex = 3
                TextBox1.Text = UCase(Mid(TextBox1.Text, 5, 1)) & Mid(TextBox1.Text, 6)

            End If

            ' A first character equal to its upper-case form (a capital, a digit, or empty text)
            ' selects category 0; otherwise a word ending in "en" selects category 1, so "laufen"
            ' gets 1 and "schnell" gets none.
            If Mid(TextBox1.Text, 1, 1) = UCase(Mid(TextBox1.Text, 1, 1)) Then
                ListBoxCategoria.SelectedIndex = 0
            ElseIf Microsoft.VisualBasic.Right(TextBox1.Text, 2) = "en" Then
                ListBoxCategoria.SelectedIndex = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing an article implies category 0; focus goes to TextBox1 while the word is empty, else
    ''' on to TextBox2.
    ''' </summary>
    Private Sub ListBoxDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxDE.Click
        If ListBoxDE.SelectedIndex >= 0 Then ListBoxCategoria.SelectedIndex = 0
        If TextBox1.Text = "" Then
            TextBox1.Focus()
        Else
            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the CA article list, moving on to TextBox4 once TextBox3 has text.
    ''' </summary>
    Private Sub ListBoxCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxCA.Click
        If ListBoxCA.SelectedIndex >= 0 Then ListBoxCategoria.SelectedIndex = 0
        If TextBox3.Text = "" Then
            TextBox3.Focus()
        Else
            TextBox4.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Only category 0 keeps article choices, so picking any later category clears both article
    ''' lists; index 0 leaves them untouched.
    ''' </summary>
    Private Sub ListBoxCategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxCategoria.Click
        If ListBoxCategoria.SelectedIndex > 0 Then
            ListBoxDE.SelectedIndex = -1
            ListBoxCA.SelectedIndex = -1
        End If
        If CheckBox3.Checked Then
            TextBox3.Focus()
        Else
            TextBox1.Focus()
        End If

    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus

    End Sub

    Private Sub TextBox3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub TextBox4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.GotFocus

    End Sub

    ''' <summary>
    ''' Clears the fields without saving and returns focus to the first word box of the current
    ''' typing order.
    ''' </summary>
    Private Sub BBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrar.Click
        EsborrarCamps()
        If CheckBox3.Checked Then
            TextBox1.Focus()
        Else
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TabPage4_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.EnabledChanged

    End Sub

    Private Sub TabPage4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.GotFocus

    End Sub

    Private Sub TabPage4_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Disposed


    End Sub

    Private Sub TabPage4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage4.Validating

    End Sub

    ''' <summary>
    ''' Tab switches are dispatched by index: 3 recounts cards per level, 4 shows the current card,
    ''' 0 prepares entry and 5 focuses the search box.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 3 Then
            ' Index 0 is reset but never incremented, since only levels above 0 are tallied below.
            gTargetesTotal(0) = 0
            gTargetesTotal(1) = 0
            gTargetesTotal(2) = 0
            gTargetesTotal(3) = 0
            gTargetesTotal(4) = 0
            gTargetesTotal(5) = 0
            Try

                Dim ObreixSortir As StreamReader
                ObreixSortir = File.OpenText(TextBoxConfig0.Text)

                Dim liniaTxt As String
                Dim dP As Long
                Dim dT() As String

                Do While ObreixSortir.Peek() >= 0
                    liniaTxt = ObreixSortir.ReadLine()
                    dT = Split(liniaTxt, vbTab)
                    Try
                        ' A row with fewer than eight columns throws here and counts as level 0,
                        ' the same as the header, so neither is tallied.
                        dP = Val(dT(7))    'Nivell
                    Catch ex As Exception
                        dP = 0
                    End Try
                    If dP > 0 Then
                        ' The level value itself is the index: a row at level 2 adds one to
                        ' gTargetesTotal(2).
                        gTargetesTotal(dP) = gTargetesTotal(dP) + 1
                    End If

                Loop

                ObreixSortir.Close()
            Catch ex As Exception
                Beep()
                MsgBox("Error amb el fitxer de la base de dades de paraules. Creeu un llistat de paraules abans d'iniciar el test.")
            End Try
            ' The buttons show the counts even after a read failure, in which case they show
            ' whatever was tallied before the error.
            BNivell1.Text = gTargetesTotal(1)
            BNivell2.Text = gTargetesTotal(2)
            BNivell3.Text = gTargetesTotal(3)
            BNivell4.Text = gTargetesTotal(4)
            BNivell5.Text = gTargetesTotal(5)

        End If
        If TabControl1.SelectedIndex = 4 Then
            ' Entering the study tab moves the position forward by gNAlternatives, the count of
            ' rows merged into the last card shown, before displaying.
            gTargetaActual(gNivell) = gTargetaActual(gNivell) + gNAlternatives
            SeguentTargeta()
        End If
        If TabControl1.SelectedIndex = 0 Then
            Label1.Text = "Introduiu nova entrada"
            If CheckBox3.Checked Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If

        End If
        If TabControl1.SelectedIndex = 5 Then TCerca.Focus()


    End Sub

    ''' <summary>
    ''' Overwrites the fixed settings file with one value per line in a set order: five text boxes,
    ''' four check box states as True or False, then gDataNivell(0) to gDataNivell(4). A line's
    ''' position is the only key to its meaning.
    ''' </summary>
    Private Sub GuardarConfig()
        Dim i As Short
        Dim sw As StreamWriter

        'StreamWriter de guardar


        sw = File.CreateText("c:\targetesconfig.txt")

        sw.WriteLine(TextBoxConfig0.Text)
        sw.WriteLine(TextBoxConfig1.Text)
        sw.WriteLine(TextBoxConfig2.Text)
        sw.WriteLine(TextBoxConfig3.Text)
        sw.WriteLine(TextBoxConfig4.Text)
        sw.WriteLine(CheckBox1.Checked)
        sw.WriteLine(CheckBox2.Checked)
        sw.WriteLine(CheckBox3.Checked)
        sw.WriteLine(CheckBox4.Checked)
        For i = 0 To 4
            sw.WriteLine(gDataNivell(i))
        Next
        sw.Flush()
        sw.Close()

    End Sub

    ''' <summary>
    ''' The +1 leaves the shown card and the gNAlternatives step skips the rows merged into it: card
    ''' 3 shown with 2 merged rows moves to 6. Nothing happens when the level has no cards.
    ''' </summary>
    Private Sub BSeguent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSeguent.Click
        If gTargetesTotal(gNivell) > 0 Then
            gTargetaActual(gNivell) = gTargetaActual(gNivell) + 1
            gTargetaActual(gNivell) = gTargetaActual(gNivell) + gNAlternatives
            SeguentTargeta()
        End If
    End Sub
    ''' <summary>
    ''' Shows card number gTargetaActual(gNivell) among the rows whose column 7 equals gNivell, in
    ''' file order. A first pass counts matching rows until reaching that position; a second pass
    ''' reads on and merges following same-level rows that share the card's DE or CA word, stopping
    ''' at the first same-level row that shares neither.
    ''' </summary>
    Private Sub SeguentTargeta()
        Dim BaseDades() As String
        Dim BaseDadesAlt() As String
        Dim sword As String   'Wordcontingut
        Dim sen As String
        Dim dP As Long
        'Codi Afegit 1
        If gTargetesTotal(gNivell) > 0 Then
            '/Codi Afegit 1
            gNAlternatives = 0
            ' Positions are 1-based; zero or below starts at the first card.
            If gTargetaActual(gNivell) <= 0 Then
                gTargetaActual(gNivell) = 1
            End If
            Dim ObreixSortir As StreamReader
            ObreixSortir = File.OpenText(TextBoxConfig0.Text)
            Dim dH As Long
            dP = 0
            dH = 0
            sword = ""
            sen = ""

            Dim liniaTxt As String
            ' When this ends with dH equal to the target, BaseDades holds that card's columns;
            ' rows at other levels are read but not counted.
            Do While ObreixSortir.Peek() >= 0 And dH < gTargetaActual(gNivell)
                liniaTxt = ObreixSortir.ReadLine()
                BaseDades = Split(liniaTxt, vbTab)
                Try
                    dP = Val(BaseDades(7))
                Catch ex As Exception
                    dP = 0
                End Try
                If dP = gNivell Then
                    dH = dH + 1
                End If

            Loop

            ' Rows of other levels are passed over without ending the merge, so merged rows need
            ' not be adjacent in the file.
            Do While ObreixSortir.Peek() >= 0
                liniaTxt = ObreixSortir.ReadLine()
                BaseDadesAlt = Split(liniaTxt, vbTab)
                Try
                    dP = Val(BaseDadesAlt(7))
                Catch ex As Exception
                    dP = 0
                End Try
                If dP = gNivell Then
                    ' A row with the same DE word adds its CA side to sen, and one with the same
                    ' CA word adds its DE side to sword; comparison ignores case and surrounding
                    ' spaces, and each added piece is prefixed with "|".
                    If LCase(Trim(BaseDadesAlt(0))) = LCase(Trim(BaseDades(0))) Then

                        sen = sen & "|"
                        BaseDadesAlt(4) = LTrim(BaseDadesAlt(4))
                        sen = sen & BaseDadesAlt(4) & " "
                        sen = sen & BaseDadesAlt(3)
                        gNAlternatives = gNAlternatives + 1

                    ElseIf LCase(Trim(BaseDadesAlt(3))) = LCase(Trim(BaseDades(3))) Then
                        sword = sword & "|"
                        BaseDadesAlt(1) = LTrim(BaseDadesAlt(1))
                        sword = sword & BaseDadesAlt(1) & " "
                        sword = sword & BaseDadesAlt(0)
                        gNAlternatives = gNAlternatives + 1
                    Else

                        Exit Do
                    End If


                End If
            Loop
            ObreixSortir.Close()

            ' dH falls short only when the file ran out first, for example target 5 at a level
            ' with 4 rows; the position then wraps to 1 and the method calls itself to show the
            ' first card.
            If dH = gTargetaActual(gNivell) Then
                LMot2Mostrar(BaseDades(1) & " " & BaseDades(0) & sword)

                LMot1Mostrar(BaseDades(4) & " " & BaseDades(3) & sen)

                LCom2.Text = BaseDades(5)
                LCom1.Text = BaseDades(2) & " " & BaseDades(6)

                Dim sL() As Object

                ' Panel2's colour follows the DE article in column 1; any other value, including
                ' an empty one, takes Panel1's colour.
                Select Case LCase(Trim(BaseDades(1)))
                    Case "der" : Panel2.BackColor = Color.FromArgb(192, 255, 255)
                    Case "die" : Panel2.BackColor = Color.FromArgb(255, 192, 255)
                    Case "das" : Panel2.BackColor = Color.FromArgb(128, 255, 128)
                    Case "pl." : Panel2.BackColor = Color.White
                    Case Else : Panel2.BackColor = Panel1.BackColor
                End Select

                sL = New Object() {"dmg", "dll", "dma", "dmc", "djo", "dve", "dsa"}  'Amb espaiament "exacte" per ara
                'Convertim les dades en format US
                Dim d As Date
                String.Format("d-M-yyyy HH:mm:ss", d)
                Try

                    ' CDate parses column 10 by the current culture's rules and failure leaves "-"
                    ' as the day label. Weekday with Sunday as first day returns 1 to 7, so Sunday
                    ' maps to sL(0).
                    d = CDate(BaseDades(10)) 'Data

                    LData.Text = sL(Weekday(d, FirstDayOfWeek.Sunday) - 1)
                Catch ex As Exception
                    LData.Text = "-"
                End Try
                Try
                    ' The raw column text follows the day label; a row too short to have column 10
                    ' throws and appends "-" instead.
                    LData.Text = LData.Text & " " & BaseDades(10)
                Catch
                    LData.Text = LData.Text & "-"
                End Try
                LNivell.Text = Str(gNivell)
            Else
                If dH > 0 Then
                    gTargetaActual(gNivell) = 1
                    SeguentTargeta()
                End If


            End If
            ' Panels 3 and 4 are shown again for each card unless their check boxes are ticked;
            ' clicking Panel3 or Label2 hides Panel3, and clicking Panel2, LCom2 or LMot2 shows it
            ' again.
            If CheckBox1.Checked = False Then Panel3.Visible = True
            If CheckBox2.Checked = False Then Panel4.Visible = True
            LEstat.Text = gTargetaActual(gNivell)

            ' The bracket gives the rows on screen, the card plus its merged rows: position 3 with
            ' 2 merged rows reads "3(3) / " followed by the level total.
            If gNAlternatives > 0 Then
                LEstat.Text = LEstat.Text & "(" & gNAlternatives + 1 & ")"
            End If

            LEstat.Text = LEstat.Text & " / " & gTargetesTotal(gNivell)
            '/Codi Afegit 1
        Else
            ' With no cards at this level every display field is blanked and the status reads "0 /
            ' 0".
            LMot1.Text = ""
            LMot2.Text = ""
            LCom1.Text = ""
            LCom2.Text = ""
            LData.Text = ""
            LNivell.Text = Str(gNivell)
            LEstat.Text = "0 / 0"
            '/Codi Afegit 1
        End If


    End Sub


    Private Sub Panel3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel3.GotFocus

    End Sub

    Private Sub Panel3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel3.Click, Label2.Click
        Panel3.Visible = False
    End Sub
    ''' <summary>
    ''' Each level button stores the current time in gDataNivell at index level minus one, saves the
    ''' settings, and shows days elapsed before the time, reading "(0)" right after the click;
    ''' selecting tab 4 then shows the card at the level's stored position through
    ''' TabControl1_SelectedIndexChanged.
    ''' </summary>
    Private Sub BNivell1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNivell1.Click
        gNivell = 1
        gDataNivell(0) = Now()
        GuardarConfig()
        LData1.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(0), Now()) & ") " & Format(gDataNivell(0), "d-M-yy HH:mm")
        TabControl1.SelectedIndex = 4
    End Sub

    Private Sub BNivell2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNivell2.Click
        gNivell = 2
        gDataNivell(1) = Now()
        GuardarConfig()
        LData2.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(1), Now()) & ") " & Format(gDataNivell(1), "d-M-yy HH:mm")
        TabControl1.SelectedIndex = 4
    End Sub

    Private Sub BNivell3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNivell3.Click
        gNivell = 3
        gDataNivell(2) = Now()
        GuardarConfig()
        LData3.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(2), Now()) & ") " & Format(gDataNivell(2), "d-M-yy HH:mm")
        TabControl1.SelectedIndex = 4

    End Sub

    Private Sub BNivell4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNivell4.Click
        gNivell = 4
        gDataNivell(3) = Now()
        GuardarConfig()
        LData4.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(3), Now()) & ") " & Format(gDataNivell(3), "d-M-yy HH:mm")
        TabControl1.SelectedIndex = 4

    End Sub

    ''' <summary>
    ''' Same pattern for level 5, stored in gDataNivell(4), the last slot GuardarConfig writes.
    ''' </summary>
    Private Sub BNivell5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNivell5.Click
        gNivell = 5
        gDataNivell(4) = Now()
        GuardarConfig()
        LData5.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(4), Now()) & ") " & Format(gDataNivell(4), "d-M-yy HH:mm")
        TabControl1.SelectedIndex = 4

    End Sub


    Private Sub Panel2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.GotFocus

    End Sub

    Private Sub Panel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.Click, LCom2.Click, LMot2.Click
        Panel3.Visible = True

    End Sub

End Class
