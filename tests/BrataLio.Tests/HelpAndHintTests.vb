Imports System.Windows.Forms
Imports BrataLio

<Collection("Program")>
Public Class HelpAndHintTests

    <Fact>
    Public Sub MenuAboutOpensTheAboutWindow()
        Dim frm As frmMultiMain = Global.BrataLio.My.MyProject.Forms.frmMultiMain
        FetchRadioModel()
        InitSoftSet()
        MultiMainFormInit()
        Dim miAbout As MenuItem = frm.Menu.MenuItems(frm.Menu.MenuItems.Count - 1).MenuItems(0)
        Dim bShown As Boolean = False
        Dim tmrClose As New Timer With {.Interval = 300}
        AddHandler tmrClose.Tick, Sub()
                                      tmrClose.Stop()
                                      Dim frmAbout As frmAboutSoft = Global.BrataLio.My.MyProject.Forms.frmAboutSoft
                                      bShown = frmAbout.Visible
                                      frmAbout.Close()
                                  End Sub
        tmrClose.Start()

        miAbout.PerformClick()

        Assert.Equal(40020, CInt(miAbout.Tag))
        Assert.True(bShown)
    End Sub

    <Fact>
    Public Sub AnErrorHintOpensTheHintWindowWithTheNewestHintSelected()
        Dim frmHint As frmShowHint = Global.BrataLio.My.MyProject.Forms.frmShowHint
        Dim iCount As Integer = giErrCntTotal

        ShowErr("modTest->First")
        ShowErr("modTest->Second")

        Assert.True(frmHint.Visible)
        Assert.Equal(iCount + 2, giErrCntTotal)
        Assert.EndsWith("--modTest->Second", CStr(frmHint.lstShowErr.SelectedItem))
    End Sub

End Class
