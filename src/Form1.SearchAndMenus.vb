' Searches a tab-separated word database for the text in TCerca and passes each matching raw line
' to afegirResultat; the rest of the file handles display layout, tab switching and keyboard
' focus. BCerca_Click opens the file named in TextBoxConfig0 and picks the field to test from the
' RDe, RCa or RTot buttons. It can normalise both the term and the fields with flexibleDe or
' flexibleCa, then accepts either a substring hit or an exact whole-field match. Pressing Enter in
' TCerca runs the same search. The KeyPress handlers keep the category list and the two word lists
' from holding selections at the same time.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub BCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerca.Click
        Dim Monleidor As StreamReader
        Try
            ' If the file cannot be opened, the method returns before TResultats is cleared, so
            ' the previous results stay visible.
            Monleidor = System.IO.File.OpenText(TextBoxConfig0.Text)
        Catch ex As Exception
            Beep()
            MsgBox("Error amb el fitxer de la base de dades de paraules.")
            Exit Sub
        End Try
        Dim Text, TextCerca, Linia, Colocacio() As String
        TResultats.Text = ""
        TextCerca = Trim(TCerca.Text)
        If CFlexibleCaracters.Checked Then
            ' In both-language mode RCa is unchecked, so the term is normalised with flexibleDe,
            ' while column 3 is later normalised with flexibleCa.
            If RCa.Checked Then TextCerca = flexibleCa(TextCerca) Else TextCerca = flexibleDe(TextCerca)
        End If
        Do While Monleidor.Peek() >= 0
            Linia = Monleidor.ReadLine()
            If RDe.Checked Then
                ' Column 0 holds the German word and column 3 the Catalan one. In the Catalan and
                ' both-language modes a line with fewer than four fields has an empty column 3.
                Colocacio = Split(Linia, vbTab)
                If CFlexibleCaracters.Checked Then
                    Text = flexibleDe(Colocacio(0))
                Else
                    Text = Colocacio(0)
                End If
            End If
            If RCa.Checked Then
                Colocacio = Split(Linia, vbTab)
                ' Padding to index 3 keeps Colocacio(3) from throwing on short lines; the added
                ' element is Nothing, which the string functions treat as empty.
                If UBound(Colocacio) < 3 Then ReDim Preserve Colocacio(3)
                If CFlexibleCaracters.Checked Then
                    Text = flexibleCa(Colocacio(3))
                Else
                    Text = Colocacio(3)
                End If
            End If
            If RTot.Checked Then
                Colocacio = Split(Linia, vbTab)
                If UBound(Colocacio) < 3 Then ReDim Preserve Colocacio(3)
                If CFlexibleCaracters.Checked Then
                    Colocacio(0) = flexibleDe(Colocacio(0))
                    Colocacio(3) = flexibleCa(Colocacio(3))
                End If
                ' The tab separator stops a term that has no tab from matching across the end of
                ' one field and the start of the other.
                Text = Colocacio(0) & vbTab & Colocacio(3)
            End If

            ' InStr returns a 1-based position, or 0 when there is no hit, and compares without
            ' regard to case. An empty term returns 1 for any non-empty Text, so every such line
            ' passes this test.
            If InStr(Text, TextCerca, CompareMethod.Text) Then
                ' With flexible search, a substring hit is enough. Otherwise the whole field must
                ' equal the term, so the term "haus" accepts "Haus" but not "Haustür".
                If CFlexibleCerca.Checked Then
                    afegirResultat(Linia)
                Else
                    TextCerca = LCase(TextCerca)
                    If RTot.Checked Then
                        Colocacio(0) = LCase(Colocacio(0))
                        Colocacio(3) = LCase(Colocacio(3))
                        ' Text holds both fields joined, so in this mode each field is compared on
                        ' its own.
                        If TextCerca = Colocacio(0) Or _
                        TextCerca = Colocacio(3) Then
                            afegirResultat(Linia)
                        End If
                    Else
                        Text = LCase(Text)
                        If TextCerca = Text Then
                            afegirResultat(Linia)
                        End If
                    End If
                End If
            End If
        Loop
        'tanquem l'arxiu
        Monleidor.Close()
    End Sub

    Private Sub TCerca_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TCerca.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' The handler ignores its arguments, so passing the KeyEventArgs through is harmless.
            BCerca_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Text of up to 37 characters puts the pair at y 24 and 48. Longer text moves LMot1 up to 16
    ''' and LCom1 down to 64. Only LMot1's text is set here.
    ''' </summary>
    Public Sub LMot1Mostrar(ByVal Texte_a_Mostrar As String)

        If Len(Texte_a_Mostrar) <= 37 Then
            LMot1.Location = New Point(-1, 24)
            LCom1.Location = New Point(-1, 48)
        Else
            LMot1.Location = New Point(-1, 16)
            LCom1.Location = New Point(-1, 64)
        End If

        LMot1.Text = Texte_a_Mostrar

    End Sub

    ''' <summary>
    ''' Same layout rule as LMot1Mostrar, applied to the second label pair.
    ''' </summary>
    Public Sub LMot2Mostrar(ByVal Texte_a_Mostrar As String)

        If Len(Texte_a_Mostrar) <= 37 Then
            LMot2.Location = New Point(-1, 24)
            LCom2.Location = New Point(-1, 48)
        Else
            LMot2.Location = New Point(-1, 16)
            LCom2.Location = New Point(-1, 64)
        End If

        LMot2.Text = Texte_a_Mostrar

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' Selects a tab by its position, so reordering the tabs changes which page opens.
        TabControl1.SelectedIndex = 5
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        TabControl1.SelectedIndex = 6
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Shell("explorer http://wordbook.example", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub Form1_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If CheckBox3.Checked Then
            TextBox1.Focus()
        Else
            TextBox3.Focus()
        End If
    End Sub

    Private Sub ListBoxDE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBoxDE.KeyPress
        If ListBoxDE.SelectedIndex >= 0 Then
            ' A keystroke in a word list that has a selection resets the category list to its
            ' first entry.
            ListBoxCategoria.SelectedIndex = 0
        End If
        TextBox1.Focus()
    End Sub

    Private Sub ListBoxCA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBoxCA.KeyPress
        If ListBoxCA.SelectedIndex >= 0 Then
            ListBoxCategoria.SelectedIndex = 0
        End If
        TextBox3.Focus()
    End Sub

    Private Sub ListBoxCategoria_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBoxCategoria.KeyPress
        ' Picking any category after the first clears both word lists. The focus choice below is
        ' the reverse of Form1_Activated's.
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

    Private Sub ListBoxCA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxCA.SelectedIndexChanged

    End Sub

    Private Sub ListBoxDE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxDE.SelectedIndexChanged

    End Sub

End Class
