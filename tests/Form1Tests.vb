''' <summary>
''' The jobs of Form1, driven through its own controls and handlers.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub StartShowsLegendLabel10AndPictures()
        Using form As New wspolczynnik_janusowy.Form1()
            form.Show()
            Assert.Equal("Program oblicza współczynnik Janusowy", form.Text)
            Assert.Equal(Color.Aqua, form.TextBox1.BackColor)
            Assert.Equal(Color.GreenYellow, form.TextBox2.BackColor)
            Assert.Equal(Color.LightYellow, form.TextBox3.BackColor)
            Assert.Equal(Color.LightSkyBlue, form.TextBox4.BackColor)
            Assert.Contains("Współczynnik Janusowy", form.Label10.Text)
            Assert.NotNull(form.PictureBox1.Image)
            Assert.NotNull(form.PictureBox2.Image)
        End Using
    End Sub
End Class
