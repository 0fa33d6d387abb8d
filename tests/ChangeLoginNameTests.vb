''' <summary>
''' Drives ChangeLoginName.aspx end to end through Browser, against the running site and help desk
''' service. Each test makes its own Browser and therefore its own session cookie. Tests that need a
''' user sign in first through SignIn.aspx, each with its own id, and those ids must match the
''' service's data file as each test expects.
''' </summary>
Public Class ChangeLoginNameTests
    <Fact>
    Public Sub RendersItsFormAndServesItsStylesheet()
        Dim browser As New Browser()
        Dim page As String = browser.Open("ChangeLoginName.aspx")
        Assert.Contains("Change Login Name::", page)
        For Each id As String In {"uxOldLoginName", "uxNewLoginName", "uxConfirmNewLoginName"}
            Assert.Contains("type=""text""", browser.Control(id))
        Next
        Assert.Contains("value=""Change Login Name""", browser.Control("uxChangeLoginName"))
        Assert.Contains("value=""Clear""", browser.Control("uxClear"))
        ' Cancel closes the window in the browser, and returning false keeps it from posting back.
        Assert.Contains("onclick=""javascript:window.close();return false;""", browser.Control("uxCancel"))
        Assert.Contains(".submit", browser.Open("App_Themes/bank_theme1/NewCSS/css/style_IBL.css"))
    End Sub

    <Fact>
    Public Sub SignedInTheFormIsEnabledAndClearEmptiesIt()
        Dim browser As New Browser()
        browser.Open("SignIn.aspx?UserId=1001")
        Assert.Equal(0, browser.Disabled())
        Assert.Equal("", browser.Message)
        browser.Press("uxClear", "uxOldLoginName", "a", "uxNewLoginName", "b", "uxConfirmNewLoginName", "c")
        For Each id As String In {"uxOldLoginName", "uxNewLoginName", "uxConfirmNewLoginName"}
            ' A TextBox with empty text renders no value attribute.
            Assert.DoesNotContain("value=", browser.Control(id))
        Next
        Assert.Equal(0, browser.Disabled())
    End Sub

    <Fact>
    Public Sub NotSignedInTheControlsAreDisabledOnEveryLoad()
        Dim browser As New Browser()
        browser.Open("ChangeLoginName.aspx")
        ' With no session, and so no sign-in, every load disables all five controls, postbacks
        ' included.
        Assert.Equal(5, browser.Disabled())
        browser.Press("uxClear")
        Assert.Equal(5, browser.Disabled())
    End Sub

    <Fact>
    Public Sub AChangeDisablesTheFormForGood()
        Dim browser As New Browser()
        browser.Open("SignIn.aspx?UserId=1002")
        ' The padded names pass only if the page trims them, since the service refuses "robert "
        ' against " robert".
        browser.Press("uxChangeLoginName", "uxOldLoginName", " bob ", "uxNewLoginName", "robert ", "uxConfirmNewLoginName", " robert")
        Assert.Equal("Login Name changed successfully.", browser.Message)
        Assert.Equal(5, browser.Disabled())
        Assert.Contains("value=""Close""", browser.Control("uxCancel"))
        ' The service now maps 1002 to robert, so a rerun needs it restarted from its file.
        browser.Open("ChangeLoginName.aspx")
        Assert.Equal(5, browser.Disabled())
    End Sub

    <Fact>
    Public Sub ARefusedChangeShowsTheServicesMessageAndAnUnknownUserNone()
        Dim browser As New Browser()
        browser.Open("SignIn.aspx?UserId=1003")
        browser.Press("uxChangeLoginName", "uxOldLoginName", "alice", "uxNewLoginName", "zed", "uxConfirmNewLoginName", "zed")
        Assert.Equal("The old login name is not yours.", browser.Message)
        Assert.Equal(0, browser.Disabled())
        ' After a refusal the page focuses the old login name box.
        Assert.Contains("WebForm_AutoFocus('uxOldLoginName')", browser.Page)
        browser.Open("SignIn.aspx?UserId=9999")
        ' 9999 is absent from the service's data, so it returns False without a fault: no message
        ' shows and the form stays on.
        browser.Press("uxChangeLoginName", "uxOldLoginName", "alice", "uxNewLoginName", "zed", "uxConfirmNewLoginName", "zed")
        Assert.Equal("", browser.Message)
        Assert.Equal(0, browser.Disabled())
    End Sub
End Class
