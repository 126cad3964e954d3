' Handles the form's file work: writing the results of the two calculations to a text file chosen
' through frmSaveDialog, and keeping the start-up unit choice in a one-line data file. Each save
' picture shows a pressed image while the mouse is down. A click on a save picture asks for a
' folder and a name, then writes caption labels joined with their values. Editing the stress
' inputs clears the matching result and hides the stress/load save picture. Load_UnitFile creates
' the unit file holding "IP" when it is missing, and both of its paths end in Read_UnitFile, which
' sets lblUnit and the two unit menu checks; Save_UnitFile writes lblUnit back.
Imports System.IO

Partial Public Class tRod
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' The caption of btnCalcStress selects the mode: in "calc Stress" mode actual stress is the
    ''' output, and in "calc Load" mode the load is, so whichever output this input feeds is cleared
    ''' and its save picture is hidden.
    ''' </summary>
    Private Sub txtRootstress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRootstress.TextChanged
        If btnCalcStress.Text = "calc Stress" Then txtStressActual.Text = "" : PicSaveStressLoad.Visible = False
        If btnCalcStress.Text = "calc Load" Then txtLoadstress.Text = "" : PicSaveStressLoad.Visible = False
    End Sub

    ''' <summary>
    ''' Actual stress is an input only in "calc Load" mode, so only then is the load result cleared.
    ''' </summary>
    Private Sub txtStressActual_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStressActual.TextChanged
        If btnCalcStress.Text = "calc Load" Then txtLoadstress.Text = "" : PicSaveStressLoad.Visible = False
    End Sub

    Private Sub PicSaveSize_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSaveSize.ParentChanged

    End Sub

    ''' <summary>
    ''' Images(1) is the pressed look and Images(0), restored on MouseUp, is the resting look.
    ''' </summary>
    Private Sub PicSaveSize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicSaveSize.MouseDown
        PicSaveSize.Image = ImageList1.Images(1)
    End Sub

    Private Sub PicSaveSize_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicSaveSize.MouseUp
        PicSaveSize.Image = ImageList1.Images(0)
    End Sub

    Private Sub PicSaveSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSaveSize.Click

        ' The dialog supplies the folder in txtSaveIn and the name in txtFileName, with a default
        ' name filled in before it is shown.
        Dim dsave As New frmSaveDialog
        dsave.txtFileName.Text = "tRodresult1"

        If dsave.ShowDialog() = DialogResult.OK Then
            Try
                ' The path is built by plain joining with ".txt" appended, so folder C:\Temp and
                ' name tRodresult1 give C:\Temp\tRodresult1.txt.
                Dim savepath As String = dsave.txtSaveIn.Text & "\" & dsave.txtFileName.Text & ".txt"

                ' FileMode.Create replaces an existing file of the same name without asking.
                Dim outfile As New FileStream(savepath, FileMode.Create, FileAccess.Write)

                Dim sw As New StreamWriter(outfile)
                sw.WriteLine("Threaded Hanger Rod Calculations")
                sw.WriteLine("")
                ' Each line pairs the on-screen caption labels with the values beside them, so the
                ' file repeats the form's own wording and units.
                sw.WriteLine(Label3.Text & txtLoad.Text & " " & Label4.Text & " x " & txtSF.Text & " " & Label6.Text & txtLoadAll.Text & " " & Label7.Text)
                sw.WriteLine(Label8.Text & lblStress.Text)
                sw.WriteLine(Label12.Text & txtRodArea.Text & " " & Label13.Text)
                sw.WriteLine("")
                sw.WriteLine("Selected Threaded Rod Size:")
                sw.WriteLine(Label2.Text & " = " & lblRodSize.Text)
                sw.WriteLine(Label14.Text & " = " & txtRootArea.Text & " " & Label15.Text)
                sw.WriteLine("___________")
                sw.WriteLine("tRod 2.0 (free) developed by Northwind Tools")
                sw.WriteLine("http://www.northwindtools.example")
                ' The "dd MMMM yyyy" pattern writes the current day with the full month name.
                sw.WriteLine(Format(Now, "dd MMMM yyyy"))
                ' Closing the writer flushes its buffered text into the stream before the stream
                ' itself is closed.
                sw.Close()
                outfile.Close()
            Catch ex As Exception
                ' A folder without write access or a file name that is not a valid path ends here.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "file save error")
            End Try
        End If

    End Sub

    Private Sub PicSaveStressLoad_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSaveStressLoad.ParentChanged

    End Sub

    Private Sub PicSaveStressLoad_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicSaveStressLoad.MouseDown
        PicSaveStressLoad.Image = ImageList1.Images(1)
    End Sub

    Private Sub PicSaveStressLoad_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicSaveStressLoad.MouseUp
        PicSaveStressLoad.Image = ImageList1.Images(0)
    End Sub

    Private Sub PicSaveStressLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSaveStressLoad.Click

        Dim dsave As New frmSaveDialog
        dsave.txtFileName.Text = "tRodresult1"
        If dsave.ShowDialog() = DialogResult.OK Then
            Try
                Dim savepath As String = dsave.txtSaveIn.Text & "\" & dsave.txtFileName.Text & ".txt"

                Dim outfile As New FileStream(savepath, FileMode.Create, FileAccess.Write)

                Dim sw As New StreamWriter(outfile)
                sw.WriteLine("Threaded Hanger Rod Calculations")
                sw.WriteLine("")

                ' Both modes write the same four lines and differ only in the order of the last
                ' two, so the computed value comes last: actual stress in stress mode, load in
                ' load mode. A caption matching neither mode leaves only the header and footer.
                If btnCalcStress.Text = "calc Stress" Then
                    sw.WriteLine("Selected rod diameter =" & lblcboSelectedString.Text & " " & Label18.Text)
                    sw.WriteLine(Label1.Text & txtRootstress.Text & " " & Label19.Text)
                    sw.WriteLine(lblLoadStress.Text & txtLoadstress.Text & " " & Label20.Text)
                    sw.WriteLine(lblActualStress.Text & txtStressActual.Text & " " & Label21.Text)
                End If
                If btnCalcStress.Text = "calc Load" Then
                    sw.WriteLine("Selected rod diameter =" & lblcboSelectedString.Text & " " & Label18.Text)
                    sw.WriteLine(Label1.Text & txtRootstress.Text & " " & Label19.Text)
                    sw.WriteLine(lblActualStress.Text & txtStressActual.Text & " " & Label21.Text)
                    sw.WriteLine(lblLoadStress.Text & txtLoadstress.Text & " " & Label20.Text)
                End If
                sw.WriteLine("___________")
                sw.WriteLine("tRod 2.0 (free) developed by Northwind Tools")
                sw.WriteLine("http://www.northwindtools.example")
                sw.WriteLine(Format(Now, "dd MMMM yyyy"))
                sw.Close()
                outfile.Close()
            Catch ex As Exception
                ' A folder without write access or a file name that is not a valid path ends here.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "file save error")
            End Try
        End If

    End Sub

    ' The unit file is kept in the user's application data folder, made if it is missing, which a
    ' normal user may write to, unlike the root of the drive.
    Private ReadOnly UnitFile As String = Path.Combine(Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)).FullName, "tRod.dat")

    ''' <summary>
    ''' Every line is read but only the last is kept, so the file's final line decides the unit.
    ''' Only the exact text "SI" checks MenuItem4; any other value checks MenuItem5, and so does an
    ''' empty file, which leaves line unset.
    ''' </summary>
    Private Sub Read_UnitFile()
        Dim line As String

        If File.Exists(UnitFile) Then

            Try
                ' Create an instance of StreamReader to read from a file
                Dim fsin = File.OpenRead(UnitFile)
                ' ASCII is enough because the file holds only a short unit code.
                Dim sr As New StreamReader(fsin, System.Text.Encoding.ASCII)

                sr.BaseStream.Seek(0, SeekOrigin.Begin)

                ' Peek returns -1 at the end of the stream, which stops the loop.
                Do While (sr.Peek > -1)
                    'Read the next line
                    line = sr.ReadLine
                Loop

                sr.Close()
                fsin.Close()


                lblUnit.Text = line


                If lblUnit.Text = "SI" Then
                    MenuItem4.Checked = True
                    MenuItem5.Checked = False

                Else
                    MenuItem4.Checked = False
                    MenuItem5.Checked = True
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "File Read Error")
            End Try
        End If
    End Sub

    Private Sub Load_UnitFile()

        Try
            ' On first run the file is missing, so it is written with "IP". It is then read
            ' through the same path as an existing file, so the label and menu checks are set the
            ' same way. The tip is shown only on that run.
            If File.Exists(UnitFile) Then
                Read_UnitFile()
            Else


                'create the tRod.dat file 
                Dim outfile As New FileStream(UnitFile, FileMode.Create, FileAccess.Write)
                Dim sw As New StreamWriter(outfile)

                sw.WriteLine("IP")
                ' Closing the writer also closes the FileStream, which is needed before
                ' Read_UnitFile opens the same file again.
                sw.Close()


                Read_UnitFile()

                MsgBox("Default start-up units can be set at menu 'Units'.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Tips")

            End If

        Catch ex As Exception
            ' Read_UnitFile catches its own errors, so this handler sees only failures to check or
            ' create the file.
            MsgBox(ex.Message & " ...error in creating default units data file!", MsgBoxStyle.Critical, "Loading error")
        End Try
    End Sub

    Private Sub Save_UnitFile()
        Try
            ' Only an existing file is rewritten, so if the file has been removed since start-up,
            ' nothing is saved and no message appears.
            If File.Exists(UnitFile) Then

                'NOTE: we don't cater for prompt of overwriting
                'because we known the *.dat was existed before
                'e.g. from Read_UnitsFile subroutine
                Dim outfile As New FileStream(UnitFile, FileMode.Create, FileAccess.Write)


                Dim sw As New StreamWriter(outfile)

                ' lblUnit.Text holds the current unit code, for example "SI" or "IP", which
                ' Read_UnitFile reads back at the next start.
                sw.WriteLine(lblUnit.Text)

                sw.Close()

            End If
        Catch ex As Exception
            ' The same fixed message is shown whatever the exception was.
            MsgBox("ACCESS DENIED! ...unable to save default start-up units.", MsgBoxStyle.Exclamation, "file save error")
        End Try
    End Sub
End Class
