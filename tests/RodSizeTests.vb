''' <summary>
''' Checks the rod-sizing step against fixed inputs: Start sets the units, Size enters load, safety
''' factor and allowable stress, and the messages it returns are compared as "title: text", empty
''' when none appeared. The expected size is the smallest table size whose tensile area is at least
''' the required area.
''' </summary>
Public Class RodSizeTests
    Inherits FormTest

    <Fact>
    Public Sub FirstStartMakesAnInchUnitFile()
        Dim said = Start(Nothing)
        Assert.Equal({"Tips: Default start-up units can be set at menu 'Units'."}, said)
        Assert.Equal("IP", File.ReadAllText(UnitFile).Trim())
        Assert.Equal("lb", f.Label4.Text)
        Assert.True(f.MenuItem5.Checked)
    End Sub

    <Fact>
    Public Sub SizesAMetricRod()
        Start("SI")
        ' 500 kg × 3 = 1500 kg, and 1500 × 9.81 / 100 MPa = 147.15 mm², shown as 147.2; M14 holds
        ' only 115.4 mm², so M16 at 156.7 mm² is chosen.
        Assert.Empty(Size("500", "3", "100"))
        Assert.Equal("1,500.0", f.txtLoadAll.Text)
        Assert.Equal("147.2", f.txtRodArea.Text)
        Assert.Equal("16", f.txtRodSize.Text)
        Assert.Equal("156.7", f.txtRootArea.Text)
        Assert.Equal("16 mm (M16)", f.lblRodSize.Text)
        Assert.True(f.btnStress.Visible)
    End Sub

    <Fact>
    Public Sub SizesAnInchRod()
        Start("IP")
        ' 2000 lb / 20000 psi = 0.1 in², above the 3/8 area of 0.0775 in² and within the 7/16 area
        ' of 0.1063 in².
        Assert.Empty(Size("1000", "2", "20000"))
        Assert.Equal("2,000.0", f.txtLoadAll.Text)
        Assert.Equal("0.1000", f.txtRodArea.Text)
        Assert.Equal("0.4375", f.txtRodSize.Text)
        Assert.Equal("0.1063", f.txtRootArea.Text)
        Assert.Equal("0.4375 in (Size 7/16)", f.lblRodSize.Text)
    End Sub

    <Fact>
    Public Sub PickListsFillTheBoxesAndAChangedInputClearsTheResult()
        Start("SI")
        f.cboLoad.SelectedIndex = 11
        f.cboSF.SelectedIndex = 1
        f.cboStress.SelectedIndex = 0
        Assert.Equal({"1200", "1.5", "6"}, {f.txtLoad.Text, f.txtSF.Text, f.txtStress.Text})
        ' 1200 × 1.5 × 9.81 / 6 = 2943 mm², above M64 (2680) and within M72 (3460).
        f.btnCalc.PerformClick()
        Assert.Equal("72", f.txtRodSize.Text)
        ' Editing the load runs Reset_RodSize through txtLoad_TextChanged, so the size clears and
        ' the stress button hides.
        f.txtLoad.Text = "1300"
        Assert.Equal("", f.txtRodSize.Text)
        Assert.False(f.btnStress.Visible)
    End Sub

    <Fact>
    Public Sub BandEdgesOfTheMetricTable()
        Start("SI")
        ' At 9.81 MPa and SF 1 the required area in mm² equals the load in kg, so an area equal to
        ' a table value stays on that size and 0.1 more moves up one size.
        Size("156.7", "1", "9.81")
        Assert.Equal("16", f.txtRodSize.Text)
        Size("156.8", "1", "9.81")
        Assert.Equal("18", f.txtRodSize.Text)
        ' 7000 mm² is beyond the M100 area of 6990, so no size is found.
        Dim said = Size("7000", "1", "9.81")
        Assert.Equal({">100", "N.A.", "0"}, {f.txtRodSize.Text, f.txtRootArea.Text, f.lblcboDIndex.Text})
        Assert.Equal({"Result Alert: Rod Diameter > 100 mm. Data not available in this program."}, said)
    End Sub

    <Fact>
    Public Sub BandEdgesOfTheInchTable()
        Start("IP")
        Size("1063", "1", "10000")
        Assert.Equal("0.4375", f.txtRodSize.Text)
        Size("1064", "1", "10000")
        Assert.Equal("0.5", f.txtRodSize.Text)
        Assert.Empty(Size("1108", "1", "100"))
        Assert.Equal("4", f.txtRodSize.Text)
        ' 1109 / 100 = 11.09 in², beyond the 4 in area of 11.08.
        Dim said = Size("1109", "1", "100")
        Assert.Equal({">4", "N.A."}, {f.txtRodSize.Text, f.txtRootArea.Text})
        Assert.Equal({"Result Alert: Rod Diameter > 4 in. Data not available in this program."}, said)
    End Sub

    <Theory>
    <InlineData("SI", "0", "3", "62", "Load must be > 0!", 0)>
    <InlineData("SI", "500", "0.5", "62", "Safety Factor, SF must be >= 1!", 1)>
    <InlineData("SI", "500", "3", "0", "Tensile Stress must be > 0!", 2)>
    <InlineData("SI", "", "3", "62", "Load must be > 0!", 0)>
    <InlineData("IP", "-1", "3", "9000", "Load must be > 0!", 0)>
    <InlineData("IP", "500", "", "9000", "Safety Factor, SF must be >= 1!", 1)>
    <InlineData("IP", "500", "3", "0", "Tensile Stress must be > 0!", 2)>
    Public Sub BadInputIsRefused(units As String, load As String, sf As String, stress As String, message As String, bad As Integer)
        Start(units)
        Assert.Equal({"input error: Invalid Input - " & message}, Size(load, sf, stress))
        ' The last number of each data row picks the box expected to hold focus after the message.
        Assert.Same({f.txtLoad, f.txtSF, f.txtStress}(bad), f.ActiveControl)
        Assert.Equal("", f.txtRodSize.Text)
        Assert.False(f.btnStress.Visible)
    End Sub
End Class
