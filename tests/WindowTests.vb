''' <summary>
''' Checks the window layout. A rollup button shrinks its panel to the button's height, moves the
''' next panel up by 39 pixels and shortens the main window by the same amount. The mode button
''' swaps between the standard and tourney advisors, and reuses one tourney form instead of making a
''' new one each time.
''' </summary>
Public Class WindowTests
    Inherits WindowTest

    <Fact>
    Public Sub RollUpsCollapseAndExpandTheirSectionsOnBothAdvisors()
        Dim Height As Integer = Window.Height
        frmStd.btnRollup1.PerformClick()
        Dim Collapsed() As Object = {frmStd.pan1.Height, frmStd.pan2.Top, frmStd.btnRollup1.Text, Window.Height}
        frmStd.btnRollup1.PerformClick()
        Dim Expanded() As Object = {frmStd.pan1.Height, frmStd.pan2.Top, frmStd.btnRollup1.Text, Window.Height}
        Window.btnMode.PerformClick()
        ' The tourney rollup is left collapsed, so the final window height is still 39 less than
        ' at the start.
        fTourney.btnRollup3.PerformClick()

        Assert.Equal(New Object() {frmStd.btnRollup1.Height, 194 - 39, "v", Height - 39}, Collapsed)
        Assert.Equal(New Object() {54, 194, "^", Height}, Expanded)
        Assert.Equal(fTourney.btnRollup3.Height, fTourney.pan3.Height)
        Assert.Equal(302 - 39, fTourney.pan4.Top)
        Assert.Equal(Height - 39, Window.Height)
    End Sub

    <Fact>
    Public Sub TheModeSwitchShowsTheOtherAdvisorForANewHand()
        ' A card typed before switching mode is dropped: Card1 is Nothing once the tourney advisor
        ' shows.
        TypeKeys(Window, "AS")
        Window.btnMode.PerformClick()
        Dim Tourney() As Object = {Window.StandardMod, fTourney.Visible, frmStd.Visible, fTourney.Owner Is Window, Window.Card1}
        Dim TourneyAdvisor As frmTourney = fTourney
        Window.btnMode.PerformClick()

        Assert.Equal(New Object() {False, True, False, True, Nothing}, Tourney)
        Assert.True(Window.StandardMod)
        Assert.True(frmStd.Visible)
        Assert.False(TourneyAdvisor.Visible)
        Assert.Equal("Tourney Mode", Window.btnMode.Text)
        ' Switching back to tourney mode brings back the same form object.
        Window.btnMode.PerformClick()
        Assert.Same(TourneyAdvisor, fTourney)
    End Sub

End Class
