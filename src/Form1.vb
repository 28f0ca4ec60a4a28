Public Class Form1
    'Primer1: 1,2,3,4 -> Na koliko nacina mogu rasporediti jednu misu: 4              1/4-Vjer
    'Primer2: 1,2,3,4 -> Na koliko nacina mogu rasporediti dvije misi: 12  39/6-Vjer  2/4-Kom
    'Primer3: 1,2,3,4 -> Na koliko nacina mogu rasporediti tri misi: 24    31/4-Vjer 3/4-Kom 3/42=4/6-Var, fali broj obrnut tj ponavlj

    'Primer sa interneta: 1,2,3,4 | 1,2 |  1/4    2/4-Kombin    2/4-Varijac
    'Primer sa interneta: 1,2,3,4 | 1,2,3 |  1/4    4/4-Kombin    6/4-Varijac
    Dim niz() As String   '1,2,3,4
    Dim pomocniNiz() As Integer
    Dim komb() As Integer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Moves komb to the next combination in input order and returns 1, or returns 0 when komb was
    ''' already the last one.
    ''' </summary>
    Public Function sledKombinacija(ByRef komb() As Integer, ByVal pomocniNiz() As Integer) As Integer
        'max pozicija za upotrebu u pomocniNiz,pomocniNizMax>=kombMax
        Dim kombMax = UBound(komb, 1)
        Dim pomocniNizMax = UBound(pomocniNiz, 1)
        Dim i As Integer

        'Trazimo maksimalni index koji je u konacnoj kombinaciji
        'Rezultat te petlje je index kombinacije u komb() 
        'Ukoliko takvog nema, to znaci da smo postavili zadnju kombinaciju
        'npr. prvi primjer gdje je komb(1)=pomocniNiz(3)
        i = kombMax
        ' Skips right-hand positions already at their highest allowed value; position i can hold
        ' at most pomocniNiz(n-k+i).
        While i >= 0 And komb(i) = pomocniNiz(pomocniNizMax)
            i -= 1
            pomocniNizMax -= 1
            If (i < 0) Then
                ' Every position is at its maximum, so the listing loop stops.
                Return 0
            End If
        End While

        'U pomocniNizu pronalazimo trenutni clan niza na poziciji iz kombinacije
        Dim index As Integer
        Dim j As Integer
        ' The numbers are distinct, so exactly one position matches.
        For j = 0 To pomocniNizMax
            If pomocniNiz(j) = komb(i) Then
                index = j
            End If
        Next j

        'prepisujemo room kombinaciju 
        Do
            ' Position i steps one place forward and the positions after it take the next values
            ' in order, e.g. 1;4 becomes 2;3 for 1,2,3,4.
            komb(i) = pomocniNiz(index + 1)
            index += 1
            i += 1
        Loop While (i <= kombMax)

        Return 1
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RichTextBox1.Text = ""
        TextBox2.BackColor = Color.White

        If TextBox1.Text.Trim = "" Then
            TextBox1.Focus()
            Exit Sub
        End If
        niz = TextBox1.Text.Split(",")

        Dim b As Integer, c As Integer, maxKom As Integer
        Dim nizMax As Integer
        Dim sledeciNum As Integer

        'Test1 1,a provera da li su brojevi
        Dim i As Integer
        For i = 0 To UBound(niz, 1)
            Try
                sledeciNum = niz(i)
            Catch ex As Exception
                MsgBox("Svi članovi moraju biti brojevi!")
                Exit Sub
            End Try
        Next i
        'Test2 2,4,4, provera da li su brojevi ponovljeni npr. 1,2,2,3
        For b = 0 To UBound(niz, 1) - 1
            ' The numeric test has already passed, so these conversions cannot throw.
            sledeciNum = niz(b)
            For c = b + 1 To UBound(niz, 1)
                If sledeciNum = CInt(niz(c)) Then
                    MsgBox("Brojevi moraju biti različiti!")
                    Exit Sub
                End If
            Next c
        Next b

        'Trazimo vrijednost iz TextBox-a,maxKom=Broj koliko kombinacija
        Try
            maxKom = TextBox2.Text
        Catch ex As Exception
            MsgBox("Mora broj")
            TextBox2.Focus()
            Exit Sub
        End Try

        'Ne valja uslov maxKom<=brojUniza i max<=minKom<=max
        nizMax = UBound(niz, 1)
        ' nizMax is the highest index, so the group size must be between 1 and nizMax + 1.
        If (maxKom > nizMax + 1) Or (maxKom < 1) Then
            MsgBox("Nepravilan uslov!")
            TextBox2.Focus()
            TextBox2.BackColor = Color.Red
            Exit Sub
        End If

        'Za kombinacije uzimamo posebni niz

        'U njega cemo ubacivati brojeve iz niza da bi pomicali pozicije u njemu
        ReDim pomocniNiz(nizMax)

        'Sa povrh do posljednjeg
        For i = 0 To nizMax
            pomocniNiz(i) = niz(i)
        Next i
        ReDim komb(maxKom - 1)

        'u komb prepisujem prvu kombinaciju iz pomocniNiz
        Dim j As Integer
        ' The first maxKom input values form the first combination.
        For j = 0 To maxKom - 1
            komb(j) = pomocniNiz(j)
        Next j

        Dim br As Integer
        'Sve dok imamo sledecu kombinaciju, radimo
        br = 0
        ' The current combination is printed before asking for the next, so when maxKom equals the
        ' count exactly one line appears.
        Do
            For j = 0 To maxKom - 1
                RichTextBox1.Text = RichTextBox1.Text & komb(j)

                If j = maxKom - 1 Then
                    RichTextBox1.Text = RichTextBox1.Text & vbCrLf
                Else
                    RichTextBox1.Text = RichTextBox1.Text & "; "
                End If
            Next j
            ' For 1,2,3,4 with size 2 this reaches 6.
            br += 1
        Loop While sledKombinacija(komb, pomocniNiz)
        RichTextBox1.Text = RichTextBox1.Text & "Ukupan broj kombinacija je: " & br
    End Sub
End Class
