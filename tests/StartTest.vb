''' <summary>
''' Runs the program's own Sub Main against a saved config, reads the form's state from a timer tick
''' while Main is running, then closes the form. The state is joined into one string, so a single
''' assertion covers the config fields, the layout, the tab names and the menu.
''' </summary>
Public Class StartTest
    Inherits FormTest

    <Fact>
    Public Sub SubMainOpensTheFormWithTheSavedConfig()
        ' Up step 3 and down step 4 should reappear in TextBoxConfig1 and TextBoxConfig2, and the
        ' four flags in CheckBox1 to CheckBox4.
        WriteConfig(3, 4, "True False True True")
        Dim seen As String = Nothing
        Dim look As New Timer With {.Interval = 300}
        AddHandler look.Tick,
            Sub()
                look.Stop()
                Dim f = Application.OpenForms.OfType(Of Form1)().Single()
                ' LData texts are cut at their first ")" so only the date is compared; the first
                ' saved date, 1 December at 09:30, becomes ") 1-12-26 09:30".
                seen = String.Join("|", f.Visible, f.TextBoxConfig0.Text, f.TextBoxConfig1.Text, f.TextBoxConfig2.Text, f.TextBoxConfig3.Text, f.TextBoxConfig4.Text,
                                   f.CheckBox1.Checked, f.CheckBox2.Checked, f.CheckBox3.Checked, f.CheckBox4.Checked, f.TextBox1.Top, f.Panel2.Top, f.LData1.Text.Substring(f.LData1.Text.IndexOf(")")), f.LData5.Text.Substring(f.LData5.Text.IndexOf(")")),
                                   String.Join(",", f.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text)), f.Menu.MenuItems.Count)
                f.Close()
            End Sub
        look.Start()

        Form1.Main()

        Assert.Equal("True|c:\paraules.txt|3|4|anna|secret|True|False|True|True|40|34|) 1-12-26 09:30|) 5-12-26 09:30|Afegir,Llistat,Config,Estat,Memoritzar,Cerca,En quant a..|4", seen)
        Assert.Empty(Boxes)
    End Sub
End Class
