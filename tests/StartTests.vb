Imports System.Drawing
Imports System.Windows.Forms
Imports rham
Imports Xunit

Public Class StartTests
    ''' <summary>
    ''' " ENG " with spaces around it still chooses English, while "de" and no value at all both
    ''' fall back to the other language.
    ''' </summary>
    <Theory>
    <InlineData(" ENG ", "Open", "Error in data entry.")>
    <InlineData("de", "Открыть", "Ошибка при вводе данных.")>
    <InlineData(Nothing, "Открыть", "Ошибка при вводе данных.")>
    Public Sub LangTxtChoosesTheLanguage(lang As String, open As String, p01 As String)
        Dim f = Start(lang)
        Assert.Equal(MIR.Vers, f.Text)
        Assert.Equal(open, f.OpToolStripMenuItem.Text)
        Assert.Equal(p01, MIR.p01)
        Assert.Equal(MIR.p42, f.tooltip.GetToolTip(f.Bpoisk))
    End Sub

    <Fact>
    Public Sub HelpShowsItsTextsEachTimeItIsOpened()
        Dim f = Start()
        ' Opening the box twice checks that its texts are filled again when it is reopened, not
        ' only the first time.
        For i = 1 To 2
            f.FaqToolStripMenuItem.PerformClick()
            ' DoEvents lets pending window messages run, so the box is shown or hidden before
            ' Visible is checked.
            Application.DoEvents()
            Dim box = Global.rham.My.MyProject.Forms.AboutBox
            Assert.True(box.Visible)
            Assert.StartsWith("1) Характеристика", box.RichTextBox1.Text)
            Assert.Equal(MIR.Vers, box.Label2.Text)
            Assert.Contains("Fenlevan", box.Label4.Text)
            box.Close()
            Application.DoEvents()
            Assert.False(box.Visible)
        Next
    End Sub

    <Fact>
    Public Sub TheGridAndTheListFollowTheWindowSize()
        Dim f = Start()
        f.Size = New Size(1000, 700)
        ' At width 1000 the expected width is 1000 - 247 - 10 = 743, and at height 700 the list
        ' group box is 700 - 167 = 533 high.
        Assert.Equal(1000 - 247 - 10, f.DG.Width)
        Assert.Equal(700 - 167, f.listGB.Height)
    End Sub
End Class
