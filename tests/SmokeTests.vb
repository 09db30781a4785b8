Public Class SmokeTests
    <Fact>
    Public Sub GetWordRuns()
        Dim w As New GetWord
        w.ID = "AAAAA"
        Assert.Equal("104221", w.Pass())
        Dim f As New Form3
        Assert.Equal("", f.TextBox3.Text)
        Assert.Equal(0, _9StarPrediction.My.MyProject.Forms.Form1.Dai3Go(0))
    End Sub
End Class
