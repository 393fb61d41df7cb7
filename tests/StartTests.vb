Public Class StartTests

    <Fact>
    Public Sub StartPathBuildsMainFormWithItsResources()
        Dim form As Raldavex.NETSerialTerm = Raldavex.My.Forms.NETSerialTerm
        Try
            Assert.StartsWith("Raldavex Datenerfassung ", form.Text)
            Assert.NotNull(form.PictureBox1.Image)
            Assert.NotNull(form.Icon)
        Finally
            form.Dispose()
        End Try
    End Sub

End Class
