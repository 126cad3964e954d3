''' <summary>
''' Tests the stress and load panel. Each test starts the form in SI or IP units and opens the panel
''' through Open, which runs a sizing first. It then types into the area box and the load or stress
''' box and presses the panel's calculate button under Answer, so the message boxes' text can be
''' checked. The displayed results and the controls' visibility and enabled state are checked too.
''' </summary>
Public Class StressPanelTests
    Inherits FormTest

    ''' <summary>Opens the panel with btn after a sizing run and picks the diameter list's item.</summary>
    Private Sub Open(btn As Button, item As Integer)
        ' The sizing run comes first so the panel's diameter list and area box start from the size
        ' it found.
        f.btnCalc.PerformClick()
        btn.PerformClick()
        ' A negative item keeps the selection the sizing run made.
        If item >= 0 Then f.cboD.SelectedIndex = item
    End Sub

    <Fact>
    Public Sub ActualStressFromTheSizeFound_SI()
        Start("SI")
        f.txtStress.Text = "100" ' with the start-up load 500 and SF 3
        Open(f.btnStress, -1)
        ' The load box shows the start-up load times SF: 500 × 3 = 1,500.0.
        Assert.Equal({"16", "156.7", "1,500.0"}, {f.cboD.SelectedItem.ToString(), f.txtRootstress.Text, f.txtLoadstress.Text})
        Dim said = Answer(AddressOf f.btnCalcStress.PerformClick)
        Assert.Equal("93.9", f.txtStressActual.Text)
        ' Exactly one box speaks during this calculation.
        Assert.Single(said)
        Assert.True(f.PicSaveStressLoad.Visible)
    End Sub

    <Fact>
    Public Sub ActualStressFromAPickedSizeAndFromATypedArea_IP()
        Start("IP")
        Open(f.btnStress, 14)
        Assert.Equal({"1/2", "0.1419"}, {f.cboD.SelectedItem.ToString(), f.txtRootstress.Text})
        f.txtLoadstress.Text = "100"
        Assert.Empty(Answer(AddressOf f.btnCalcStress.PerformClick))
        ' The stress is load over area: 100 / 0.1419 = 704.7.
        Assert.Equal("704.7", f.txtStressActual.Text)
        ' Item 0 is the user-input entry: it enables and empties the area box and sets the label
        ' to "u.input".
        f.cboD.SelectedIndex = 0
        Assert.True(f.txtRootstress.Enabled)
        Assert.Equal({"", "u.input"}, {f.txtRootstress.Text, f.lblcboSelectedString.Text})
        f.txtRootstress.Text = "2"
        f.btnCalcStress.PerformClick()
        ' With the typed area, 100 / 2 = 50.0.
        Assert.Equal("50.0", f.txtStressActual.Text)
    End Sub

    <Fact>
    Public Sub MaxLoadAndClose_SI()
        Start("SI")
        Open(f.btnLoad, 10)
        Assert.Equal({"62", "58"}, {f.txtStressActual.Text, f.txtRootstress.Text})
        f.btnCalcStress.PerformClick()
        Assert.Equal("366.6", f.txtLoadstress.Text)
        ' The menu item stays disabled while the panel is open and is enabled again once it
        ' closes.
        Assert.False(f.MenuItem2.Enabled)
        f.btnCloseStress.PerformClick()
        Assert.False(f.PanelStress.Visible)
        Assert.True(f.btnStress.Visible And f.btnLoad.Visible And f.btnCalc.Visible And f.PicSaveSize.Visible And f.MenuItem2.Enabled)
        Assert.False(f.PicSaveStressLoad.Visible)
    End Sub

    <Fact>
    Public Sub MaxLoad_IP()
        Start("IP")
        Open(f.btnLoad, 14)
        f.btnCalcStress.PerformClick()
        Assert.Equal("1,277.1", f.txtLoadstress.Text)
        Assert.Equal("Max. Load =", f.lblLoadStress.Text)
    End Sub

    ''' <summary>
    ''' With an IP area of 1, the stress equals the load, so 9000 passes silently and 9001 warns.
    ''' The SI rows show the same edge, with 62.0 passing and 62.1 warning.
    ''' </summary>
    <Theory>
    <InlineData("SI", "632", "62.0", False)>
    <InlineData("SI", "633", "62.1", True)>
    <InlineData("IP", "9000", "9,000.0", False)>
    <InlineData("IP", "9001", "9,001.0", True)>
    Public Sub WarnsAboveTheGeneralServiceStress(units As String, load As String, stress As String, warns As Boolean)
        Start(units)
        Open(f.btnStress, 0)
        f.txtRootstress.Text = If(units = "SI", "100", "1")
        f.txtLoadstress.Text = load
        Dim said = Answer(AddressOf f.btnCalcStress.PerformClick)
        Assert.Equal(stress, f.txtStressActual.Text)
        Assert.Equal(warns, said.Count = 1 AndAlso said(0).StartsWith("Result Alert: For steel rod, Tensile stress is greater than maximum allowable stress of " & If(units = "SI", "62 MPa", "9000 psi")))
    End Sub

    <Theory>
    <InlineData("SI", "calc Stress", "0", "100", "Tensile Area must be > 0!")>
    <InlineData("SI", "calc Stress", "100", "", "Load must be > 0!")>
    <InlineData("IP", "calc Stress", "-1", "100", "Tensile Area must be > 0!")>
    <InlineData("IP", "calc Stress", "1", "0", "Load must be > 0!")>
    <InlineData("SI", "calc Load", "0", "62", "Tensile Area must be > 0!")>
    <InlineData("SI", "calc Load", "58", "0", "Stress must be > 0!")>
    <InlineData("IP", "calc Load", "", "9000", "Tensile Area must be > 0!")>
    <InlineData("IP", "calc Load", "1", "-5", "Stress must be > 0!")>
    Public Sub BadInputIsRefused(units As String, mode As String, area As String, other As String, message As String)
        Start(units)
        ' The mode picks the opening button, and it decides which box is typed into and which
        ' receives the result.
        Dim stress = mode = "calc Stress"
        Open(If(stress, f.btnStress, f.btnLoad), 0)
        Dim input = If(stress, f.txtLoadstress, f.txtStressActual), result = If(stress, f.txtStressActual, f.txtLoadstress)
        f.txtRootstress.Text = area
        input.Text = other
        Assert.Equal({"input error: Invalid Input - " & message}, Answer(AddressOf f.btnCalcStress.PerformClick))
        ' Focus goes to the area box for area errors and to the other input otherwise.
        Assert.Same(If(message.StartsWith("Tensile"), f.txtRootstress, input), f.ActiveControl)
        ' A refused input leaves the result box empty.
        Assert.Equal("", result.Text)
    End Sub
End Class
