Imports System.Windows.Forms
Imports Xunit

Public Class Form1Tests

    <Fact>
    Public Sub StartShowsLogoDonatePictureAndIcon()
        Using form As New Form1
            form.Show()
            Dim logo = CType(form.Controls.Find("PictureBox1", True)(0), PictureBox)
            Dim donate = CType(form.Controls.Find("PictureBox2", True)(0), PictureBox)
            Assert.Equal(New Drawing.Size(300, 103), logo.Image.Size)
            Assert.Equal(New Drawing.Size(64, 16), donate.Image.Size)
            Assert.NotSame(New Form().Icon, form.Icon)
        End Using
    End Sub
End Class
