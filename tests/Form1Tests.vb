' Runs under Mono and Xvfb: the forms are real windows, and a message box is a form of its own.
Public Class Form1Tests
    ' Presses Izvrši and returns the text of the message box it shows, or Nothing when it shows none.
    ' A timer closes the box; Mono's box keeps its text in the field msgbox_text.
    Private Shared Function PressIzvrsi(form As Form1, numbers As String, koliko As String) As String
        Dim message As String = Nothing
        form.TextBox1.Text = numbers
        form.TextBox2.Text = koliko
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    ' The newest open form is taken as the message box; if it is still the tested
                    ' form, no box has opened yet and the timer keeps ticking.
                    Dim box = Application.OpenForms(Application.OpenForms.Count - 1)
                    If box Is form Then Return
                    closer.Stop()
                    message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.Close()
                End Sub
            closer.Start()
            ' The message box is modal, so PerformClick returns only after the Tick handler has
            ' closed it; if no box appears, message stays Nothing.
            form.Button1.PerformClick()
        End Using
        Return message
    End Function

    <Fact>
    Public Sub StartOpensForm1AsMainFormAndClosingItEndsTheProgram()
        Dim mainForm As Form = Nothing
        Dim shown As Boolean
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    closer.Stop()
                    mainForm = Application.OpenForms(0)
                    shown = mainForm.Visible
                    mainForm.Close()
                End Sub
            closer.Start()
            ' Main runs the message loop and returns only when the timer closes the main form.
            WindowsApplication1.My.MyApplication.Main(New String() {})
        End Using
        Assert.IsType(Of Form1)(mainForm)
        Assert.True(shown)
        Assert.True(mainForm.IsDisposed)
    End Sub

    <Fact>
    Public Sub IzvrsiListsEveryCombinationThenTheirCount()
        Using form As New Form1()
            form.Show()
            Assert.Null(PressIzvrsi(form, "1,2,3,4", "2"))
            ' Four numbers taken two at a time give C(4,2) = 6 pairs, listed in input order before
            ' the count line.
            Assert.Equal({"1; 2", "1; 3", "1; 4", "2; 3", "2; 4", "3; 4", "Ukupan broj kombinacija je: 6"}, form.RichTextBox1.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub IzvrsiSaysWhatIsWrongWithTheInput()
        Using form As New Form1()
            form.Show()
            ' Focus is moved to the button first so that the later focus check shows that blank
            ' input moved it to TextBox1.
            form.Button1.Focus()
            Assert.Null(PressIzvrsi(form, " ", "2"))
            Assert.True(form.TextBox1.Focused)
            Assert.Equal("Svi članovi moraju biti brojevi!", PressIzvrsi(form, "1,a,3", "2"))
            Assert.Equal("Brojevi moraju biti različiti!", PressIzvrsi(form, "1,2,3,3", "2"))
            Assert.Equal("Mora broj", PressIzvrsi(form, "1,2,3", "x"))
            Assert.True(form.TextBox2.Focused)
            ' With three numbers, both 0 and 4 are expected to be rejected as a condition.
            Assert.Equal("Nepravilan uslov!", PressIzvrsi(form, "1,2,3", "0"))
            Assert.Equal("Nepravilan uslov!", PressIzvrsi(form, "1,2,3", "4"))
            Assert.Equal(Color.Red, form.TextBox2.BackColor)
            ' None of these failing inputs is expected to write any output.
            Assert.Equal("", form.RichTextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SledKombinacijaStepsInInputOrderAndEndsAfterTheLast()
        Using form As New Form1()
            Dim input = {4, 2, 7, 1}
            Dim komb = {2, 1}
            ' In input order the pairs run 4;2, 4;7, 4;1, 2;7, 2;1, 7;1, so {2,1} is expected to
            ' become {7,1} in place with result 1, and the last pair is expected to give 0.
            Assert.Equal(1, form.sledKombinacija(komb, input))
            Assert.Equal({7, 1}, komb)
            Assert.Equal(0, form.sledKombinacija(komb, input))
        End Using
    End Sub
End Class
