''' <summary>
''' Checks both save paths, the Save As form, the unit menu, the tip boxes and the exit prompt.
''' Saved files are read back line by line, and messages are compared as "title: text". The unit
''' tests also check the unit file and a second form that reads it at start.
''' </summary>
Public Class SaveAndMenuTests
    Inherits FormTest
    ' The Save As form lists the folders of C:\; under Mono that is the folder C: of the working folder.
    Private Const Folder As String = "C:/Users/Public"
    Private Const Result As String = Folder & "/tRodresult1.txt"

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Directory.CreateDirectory(Folder & "/taken.txt") ' a folder where the file "taken" would go
        ' Removing an earlier result lets the cancel test tell from File.Exists that nothing was
        ' written.
        File.Delete(Result)
    End Sub

    ''' <summary>Saves through the Save As form into the Public folder under this file name.</summary>
    Private Shared Function SaveInPublic(name As String) As Action(Of Form)
        ' The returned action fills in the Save As form when it opens: it picks the Public
        ' subfolder, types the name, then clicks PictureBox2 to write the file.
        Return Sub(box)
                   Dim d As frmSaveDialog = box
                   d.lstSubFolderName.SelectedItem = "Public"
                   d.txtFileName.Text = name
                   Click(d.PictureBox2)
               End Sub
    End Function

    <Fact>
    Public Sub SavesTheRodSize()
        Start("SI")
        Size("500", "3", "100")
        Answer(Sub() Click(f.PicSaveSize), SaveInPublic("tRodresult1"))
        Dim lines = File.ReadAllLines(Result)
        Assert.Equal({"Threaded Hanger Rod Calculations", "", "Load =500 kg x 3 SF =1,500.0 kg",
                      "Allowable Tensile Stress =100 MPa (N/mm²)", "Tensile area required =147.2 mm²", "",
                      "Selected Threaded Rod Size:", "Nominal diameter = 16 mm (M16)", "Tensile area = 156.7 mm²"}, lines.Take(9))
        ' The file's last line is the current day in "dd MMMM yyyy" form.
        Assert.Equal(Format(Now, "dd MMMM yyyy"), lines.Last())
        ' Saving under "taken" meets the folder the constructor made, so the write fails and one
        ' error message is shown.
        Assert.StartsWith("file save error: ", Answer(Sub() Click(f.PicSaveSize), SaveInPublic("taken")).Single())
    End Sub

    <Fact>
    Public Sub SavesTheMaxLoad()
        Start("IP")
        ' The size step on the start-up inch inputs gives 9/16 in. Load mode then yields 9000 psi
        ' × 0.182 in² = 1638 lb.
        f.btnCalc.PerformClick()
        f.btnLoad.PerformClick()
        f.btnCalcStress.PerformClick()
        Answer(Sub() Click(f.PicSaveStressLoad), SaveInPublic("tRodresult1"))
        Assert.Equal({"Selected rod diameter =9/16 in", "Tensile area =0.182 in²", "Allowable Stress =9000 psi", "Max. Load =1,638.0 lb"},
                     File.ReadAllLines(Result).Skip(2).Take(4))
        Assert.StartsWith("file save error: ", Answer(Sub() Click(f.PicSaveStressLoad), SaveInPublic("taken")).Single())
    End Sub

    <Fact>
    Public Sub SaveAsGoesIntoAFolderAndBackUpAndCancelWritesNothing()
        Start("SI")
        Size("500", "3", "100")
        Dim inside = "", back = "", up = False
        Answer(Sub() Click(f.PicSaveSize),
               Sub(box)
                   Dim d As frmSaveDialog = box
                   d.lstSubFolderName.SelectedItem = "Public"
                   ' Opening Public should show its path and a visible PictureBox1. Clicking that
                   ' moves back up to Users, where Public is listed again.
                   inside = d.txtSaveIn.Text : up = d.PictureBox1.Visible
                   Click(d.PictureBox1)
                   back = d.txtSaveIn.Text
                   Assert.Contains("Public", d.lstSubFolderName.Items.Cast(Of String))
                   ' PictureBox3 closes the form without saving, so no result file appears.
                   Click(d.PictureBox3)
               End Sub)
        Assert.EndsWith("/Users/Public", inside.Replace("\", "/"))
        Assert.True(up)
        Assert.EndsWith("/Users", back.Replace("\", "/"))
        Assert.False(File.Exists(Result))
    End Sub

    <Fact>
    Public Sub UnitsMenuRelabelsAndKeepsTheDefault()
        Start("IP")
        ' MenuItem4 writes "SI" to the unit file and relabels through SI_Unit, which also resets
        ' the stress to 62 MPa.
        f.MenuItem4.PerformClick()
        Assert.Equal({"kg", "MPa", "62"}, {f.Label4.Text, f.Label9.Text, f.txtStress.Text})
        Assert.Equal("SI", File.ReadAllText(UnitFile).Trim())
        Using second As New tRod()
            second.Show()
            Assert.Equal("kg", second.Label4.Text)
            ' Closing raises the exit prompt from OnClosing, so the close runs inside Answer.
            Answer(AddressOf second.Close)
        End Using
        f.MenuItem5.PerformClick()
        Assert.Equal({"lb", "psi", "9000"}, {f.Label4.Text, f.Label9.Text, f.txtStress.Text})
        Assert.Equal("IP", File.ReadAllText(UnitFile).Trim())
    End Sub

    <Fact>
    Public Sub TipsAboutAndExit()
        Start("SI")
        Dim said = Answer(Sub()
                              f.btnQnStress.PerformClick()
                              f.btnQnRootArea.PerformClick()
                              f.btnQnRodSize.PerformClick()
                              f.MenuItem3.PerformClick()
                          End Sub)
        Assert.Equal(4, said.Count)
        Assert.Contains("62 Mpa (N/mm²) based on an allowable tensile stress of 83 MPa", said(0))
        Assert.StartsWith(".QZ Tips: Tensile-stress area", said(1))
        Assert.StartsWith(".QZ Tips: SI units: Based on ISO Metric Standard", said(2))
        Assert.StartsWith("About: tRod 2.0 (free)", said(3))
        ' Answering No leaves ExitConfirmed false and skips Application.Exit, so the form stays
        ' visible.
        said = Answer(AddressOf f.MenuItem1.PerformClick, Sub(box) Press(box, "No"))
        Assert.StartsWith("Exit: Thank you", said.Single())
        Assert.True(f.Visible)
    End Sub
End Class
