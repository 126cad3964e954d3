Imports System.ComponentModel


Partial Public Class tRod
	Inherits System.Windows.Forms.Form

#Region " Method: Room Temperature - Unit Selection "
	
	''' <summary>
	''' Stress in psi from the load and area on the stress panel. Area is checked before load, so
	''' only the first invalid box gets the message and focus. With On Error Resume Next, a later
	''' error does not stop the method.
	''' </summary>
	Private Sub Calculate_ActualStress_IP()
		'	StressActual (psi) = Load(lb) / TensileArea(sq inch)
		
		On Error Resume Next

		If txtRootstress.Text <= 0 Then
			' The box text is then selected so the user can type over it.
			MsgBox("Invalid Input - Tensile Area must be > 0!", MsgBoxStyle.Question, "input error")
			txtRootstress.Focus()
			txtRootstress.SelectionStart = 0
			txtRootstress.SelectionLength = Len(txtRootstress.Text)
			Exit Sub
		End If

		If txtLoadstress.Text <= 0 Then
			MsgBox("Invalid Input - Load must be > 0!", MsgBoxStyle.Question, "input error")
			txtLoadstress.Focus()
			txtLoadstress.SelectionStart = 0
			txtLoadstress.SelectionLength = Len(txtLoadstress.Text)
			Exit Sub
		End If

		Dim Area, Load, Stress As Double
		Area = txtRootstress.Text
		Load = txtLoadstress.Text
		' Example: 100 lb on a 1/2 in rod (0.1419 in²) gives 100 / 0.1419 = 704.7 psi.
		Stress = Load / Area

		txtStressActual.Text = Format(Stress, "#,##0.0")

		' This limit matches the 9000 psi general-service default that IP_Unit puts in cboStress.
		If Stress > 9000 Then
			MsgBox("For steel rod, Tensile stress is greater than maximum allowable stress of 9000 psi for general service application!", MsgBoxStyle.Exclamation, "Result Alert")
		End If
	End Sub
	''' <summary>
	''' Maximum load in kg from an allowable stress in MPa (N/mm²) and an area in mm². Dividing the
	''' newtons by 9.81 turns the force into kilograms.
	''' </summary>
	Private Sub Calculate_ActualLoad_SI()
		'	LoadActual (newton) = [ Stress(N/mm2) * TensileArea(sq mm) / gn ] 		return unit = kg. 
		'using Mpa (N/mm^2), the act load value in kg (= N/gn)

		On Error Resume Next

		If txtRootstress.Text <= 0 Then
			MsgBox("Invalid Input - Tensile Area must be > 0!", MsgBoxStyle.Question, "input error")
			txtRootstress.Focus()
			txtRootstress.SelectionStart = 0
			txtRootstress.SelectionLength = Len(txtRootstress.Text)
			Exit Sub
		End If

		If txtStressActual.Text <= 0 Then
			MsgBox("Invalid Input - Stress must be > 0!", MsgBoxStyle.Question, "input error")
			txtStressActual.Focus()
			txtStressActual.SelectionStart = 0
			txtStressActual.SelectionLength = Len(txtStressActual.Text)
			Exit Sub
		End If

		' note - unit must be kg (for metric)
		Dim Area, Load_kg, Stress As Double
		Area = txtRootstress.Text
		Stress = txtStressActual.Text
		'Reference: Multiplying Rule: Divisible by 9.81 
		Load_kg = Stress * Area / 9.81

		' Example: 62 MPa on M10 (58 mm²) gives 3596 N, and 3596 / 9.81 is shown as 366.6.
		txtLoadstress.Text = Format(Load_kg, "#,##0.0")

	End Sub
	''' <summary>
	''' Maximum load in lb is psi times in², with no gravity factor.
	''' </summary>
	Private Sub Calculate_ActualLoad_IP()
		'	LoadActual (lb) = [ Stress(psi) * TensileArea (sq inch) ]
		'enhance on 27.6.2008

		On Error Resume Next

		If txtRootstress.Text <= 0 Then
			MsgBox("Invalid Input - Tensile Area must be > 0!", MsgBoxStyle.Question, "input error")
			txtRootstress.Focus()
			txtRootstress.SelectionStart = 0
			txtRootstress.SelectionLength = Len(txtRootstress.Text)
			Exit Sub
		End If

		If txtStressActual.Text <= 0 Then
			MsgBox("Invalid Input - Stress must be > 0!", MsgBoxStyle.Question, "input error")
			txtStressActual.Focus()
			txtStressActual.SelectionStart = 0
			txtStressActual.SelectionLength = Len(txtStressActual.Text)
			Exit Sub
		End If

		Dim Area, Load_lbm, Stress As Double
		Area = txtRootstress.Text
		Stress = txtStressActual.Text
		' Example: 9000 psi × 0.1419 in² = 1277.1 lb.
		Load_lbm = Stress * Area

		txtLoadstress.Text = Format(Load_lbm, "#,##0.0")
	End Sub

	''' <summary>
	''' Hides the rod-size results and the stress/load buttons, so no result stays on screen after
	''' its inputs change.
	''' </summary>
	Private Sub Reset_RodSize()

		txtLoadAll.Text = ""
		txtRodArea.Text = ""
		txtRodSize.Text = ""
		txtRootArea.Text = ""

		lblRodSize.Text = ""
		lblStress.Text = ""
		lblLoad.Text = ""
		lblSize.Text = ""

		btnStress.Visible = False
		btnLoad.Visible = False
		PicSaveSize.Visible = False
	End Sub
	''' <summary>
	''' Fills the stress-panel area box from the selected metric size.
	''' </summary>
	Private Sub RodSize_SI()
		' Rod Size Info
		' http://www.engineersedge.com/index.shtml - threads & fasteners

		' note - ISO metric standard (M series) - coarse-pitch
		' Thread (nominal) diameter unit = mm -> English loading unit = N, ibt = mm2
		Dim DSI = New Object() {"u.input", 1.6, 2, 2.5, 3, 3.5, 4, 5, 6, 8, 10, 12, 14, 16, 18, 20, 22, 24, 30, 36, 42, 48, 56, 64, 72, 80, 90, 100}
		' This array, DSI and the cboD items added in SI_Unit must keep the same order and length
		' (28). Index 0 is user input and has no table area.
		Dim rootareaSI = New Object() {"", 1.27, 2.07, 3.39, 5.03, 6.78, 8.78, 14.2, 20.1, 36.6, 58, 84.3, 115.4, 156.7, 192.5, 244.8, 303.4, 352.5, 560.6, 816.7, 1120, 1470, 2030, 2680, 3460, 4340, 5590, 6990}

		If (cboD.SelectedIndex = 0) Then
			txtRootstress.BackColor = Color.White
			txtRootstress.Enabled = True

			txtRootstress.Text = ""
			lblcboSelectedString.Text = DSI(cboD.SelectedIndex)
		Else
			txtRootstress.BackColor = Color.LightGray
			txtRootstress.Enabled = False

			' Any index other than 0 locks the box and uses the table area. Index 0 unlocks it and
			' clears it for manual entry.
			txtRootstress.Text = rootareaSI(cboD.SelectedIndex)
			lblcboSelectedString.Text = DSI(cboD.SelectedIndex)
		End If
	End Sub
	Private Sub RodSize_IP()
		' Rod Size Info
		' http://www.engineersedge.com/index.shtml - threads & fasteners

		' note - Americans Unified Coarse Thread Series - (UNC)
		' Thread (nominal) diameter unit = in(.) -> English loading unit = lb, ibt = in^2
		Dim DIP = New Object() {"u.input", 0.073, 0.086, 0.099, 0.112, 0.125, 0.138, 0.164, 0.19, 0.216, "1/4", "5/16", "3/8", "7/16", "1/2", "9/16", "5/8", "3/4", "7/8", "1", "1 1/4", "1 1/2", "1 3/4", "2", "2 1/4", "2 1/2", "2 3/4", "3", "3 1/4", "3 1/2", "3 3/4", "4"}
		' Must keep the same order and length (32) as DIP and the cboD items in IP_Unit. Example:
		' index 14 is 1/2 in, with 0.1419 in².
		Dim rootareaIP = New Object() {"", 0.00263, 0.0037, 0.00487, 0.00604, 0.00796, 0.00909, 0.014, 0.0175, 0.0242, 0.0318, 0.0524, 0.0775, 0.1063, 0.1419, 0.182, 0.226, 0.334, 0.462, 0.606, 0.969, 1.405, 1.9, 2.5, 3.25, 4, 4.93, 5.97, 7.1, 8.33, 9.66, 11.08}

		If (cboD.SelectedIndex = 0) Then
			txtRootstress.BackColor = Color.White
			txtRootstress.Enabled = True

			txtRootstress.Text = ""
			lblcboSelectedString.Text = DIP(cboD.SelectedIndex)
		Else
			txtRootstress.BackColor = Color.LightGray
			txtRootstress.Enabled = False

			txtRootstress.Text = rootareaIP(cboD.SelectedIndex)
			lblcboSelectedString.Text = DIP(cboD.SelectedIndex)
		End If
	End Sub

	''' <summary>
	''' Switches labels, stress presets and the size list to metric. Stress values are in MPa.
	''' </summary>
	Private Sub SI_Unit()
		'SI selection is default when Start

		MenuItem4.Checked = True
		MenuItem5.Checked = False

		lblUnit.Text = "SI"

		' Output info on unit #1 UI

		Label4.Text = "kg"
		Label7.Text = "kg"
		Label9.Text = "MPa"
		Label13.Text = "mm" & Chr(178)
		Label11.Text = "mm"
		Label15.Text = "mm" & Chr(178)
		Label18.Text = "mm"
		Label19.Text = "mm" & Chr(178)
		Label20.Text = "kg"
		Label21.Text = "MPa"

		cboStress.Items.Clear()
		' MSS Standard SP-58
		'	6 Mpa (N/mm^2) for 180 to 240 mins fire resistance; 
		' 	10 Mpa (N/mm^2) for 60 to 120 mins; 
		' 	18 Mpa (N/mm^2) for 30 mins
		' assuming 30% working load -> general application = 62 Mpa (N/mm^2)
		cboStress.Items.Add(6)
		cboStress.Items.Add(10)
		cboStress.Items.Add(18)
		cboStress.Items.Add(62)
		' Setting this raises txtStress_TextChanged, which clears any rod-size result through
		' Reset_RodSize.
		txtStress.Text = 62


		' The items below must match DSI and rootareaSI in RodSize_SI by index, because only
		' SelectedIndex is used to look up the area.
		cboD.Items.Clear()

		' Rod Size Info - SI using mm as standard
		' Thread (nominal) diameter unit = mm -> English loading unit = N, ibt = mm2
		cboD.Items.Add("u.input")
		cboD.Items.Add(1.6)
		cboD.Items.Add(2)
		cboD.Items.Add(2.5)
		cboD.Items.Add(3)
		cboD.Items.Add(3.5)
		cboD.Items.Add(4)
		cboD.Items.Add(5)
		cboD.Items.Add(6)
		cboD.Items.Add(8)
		cboD.Items.Add(10)
		cboD.Items.Add(12)
		cboD.Items.Add(14)
		cboD.Items.Add(16)
		cboD.Items.Add(18)
		cboD.Items.Add(20)
		cboD.Items.Add(22)
		cboD.Items.Add(24)
		cboD.Items.Add(30)
		cboD.Items.Add(36)
		cboD.Items.Add(42)
		cboD.Items.Add(48)
		cboD.Items.Add(56)
		cboD.Items.Add(64)
		cboD.Items.Add(72)
		cboD.Items.Add(80)
		cboD.Items.Add(90)
		cboD.Items.Add(100)


	End Sub
	''' <summary>
	''' Imperial version of SI_Unit. Stress values are in psi, and the size list must match DIP and
	''' rootareaIP by index.
	''' </summary>
	Private Sub IP_Unit()

		MenuItem4.Checked = False
		MenuItem5.Checked = True

		lblUnit.Text = "IP"

		' Output info on unit 
		' Input info on unit 

		Label4.Text = "lb"
		Label7.Text = "lb"
		Label9.Text = "psi"
		Label13.Text = "in" & Chr(178)
		Label11.Text = "in"
		Label15.Text = "in" & Chr(178)
		Label18.Text = "in"
		Label19.Text = "in" & Chr(178)
		Label20.Text = "lb"
		Label21.Text = "psi"

		cboStress.Items.Clear()
		'Default allowable tensile stress reduced by 25%
		'	850 psi for 180 to 240 mins fire resistance; 
		' 	1450 psi for 60 to 120 mins; 
		' 	2600 psi for 30 mins
		' assuming 30% working load -> general application = 9000 psi
		cboStress.Items.Add(850)
		cboStress.Items.Add(1450)
		cboStress.Items.Add(2600)
		cboStress.Items.Add(9000)
		txtStress.Text = 9000

		cboD.Items.Clear()

		' Rod Size Info - IP using inch as standard
		'	Thread (nominal) diameter unit = in(.) -> English loading unit = lb, ibt = in^2
		cboD.Items.Add("u.input")
		cboD.Items.Add(0.073)
		cboD.Items.Add(0.086)
		cboD.Items.Add(0.099)
		cboD.Items.Add(0.112)
		cboD.Items.Add(0.125)
		cboD.Items.Add(0.138)
		cboD.Items.Add(0.164)
		cboD.Items.Add(0.19)
		cboD.Items.Add(0.216)
		cboD.Items.Add("1/4")
		cboD.Items.Add("5/16")
		cboD.Items.Add("3/8")
		cboD.Items.Add("7/16")
		cboD.Items.Add("1/2")
		cboD.Items.Add("9/16")
		cboD.Items.Add("5/8")
		cboD.Items.Add("3/4")
		cboD.Items.Add("7/8")
		cboD.Items.Add("1")
		cboD.Items.Add("1 1/4")
		cboD.Items.Add("1 1/2")
		cboD.Items.Add("1 3/4")
		cboD.Items.Add("2")
		cboD.Items.Add("2 1/4")
		cboD.Items.Add("2 1/2")
		cboD.Items.Add("2 3/4")
		cboD.Items.Add("3")
		cboD.Items.Add("3 1/4")
		cboD.Items.Add("3 1/2")
		cboD.Items.Add("3 3/4")
		cboD.Items.Add("4")


	End Sub


	' scroll bar
	Private Sub VScrollBar1_ValueChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
		Panel1.BringToFront()
		' At Value 0, Panel2 sits right under Panel1. Larger values move it up by that many
		' pixels.
		Panel2.Top = Panel1.Bottom - VScrollBar1.Value 'negative
	End Sub


	''' <summary>
	''' A change to load, safety factor or stress makes the rod-size result stale.
	''' </summary>
	Private Sub txtLoad_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoad.TextChanged
		Reset_RodSize()
	End Sub
	Private Sub txtSF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSF.TextChanged
		Reset_RodSize()
	End Sub
	Private Sub txtStress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStress.TextChanged
		Reset_RodSize()
	End Sub


	Private Sub btnQnStress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQnStress.Click

		' Tips for different unit
		If MenuItem4.Checked = True Then
			MsgBox("(1) For fire-rated service, 6 Mpa (N/mm" & Chr(178) & ") for 180-240 mins fire resistance; 10 Mpa (N/mm" & Chr(178) & ") for 60-120 mins (Singapore Fire Code states this requirement); 18 Mpa (N/mm" & Chr(178) & ") for 30 mins." & vbCrLf & vbCrLf & "(2) For general service, 62 Mpa (N/mm" & Chr(178) & ") based on an allowable tensile stress of 83 MPa reduced by 25% as per ASHRAE and MSS Standard SP-58 for steel rod.", MsgBoxStyle.Information, ".QZ Tips")
		Else
			MsgBox("(1) For fire-rated service, 850 psi (6 Mpa) for 180-240 mins fire resistance; 1450 psi (10 Mpa) for 60-120 mins (Singapore Fire Code states this requirement); 2600 psi (18 Mpa) for 30 mins." & vbCrLf & vbCrLf & "(2) For general service, 9000 psi (62 Mpa) based on an allowable tensile stress of 12000 psi (83 MPa) reduced by 25% as per ASHRAE and MSS Standard SP-58 for steel rod.", MsgBoxStyle.Information, ".QZ Tips")
		End If
	End Sub
	Private Sub btnQnRootArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQnRootArea.Click
		MsgBox("Tensile-stress area is the amount of force applied on the stress area of a threaded rod.", MsgBoxStyle.Information, ".QZ Tips")
	End Sub
	Private Sub btnQnRodSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQnRodSize.Click

		' Tips for different unit
		If MenuItem4.Checked = True Then
			MsgBox("SI units: Based on ISO Metric Standard (M Series), diameter and tensile-stress area are for Coarse-Pitch threaded rod." & vbCrLf & vbCrLf & "Tensile stress area = (PI/4)*(d-0.938194p)^2" & vbCrLf & "where d = nominal diameter; p = thread pitch", MsgBoxStyle.Information, ".QZ Tips")
		Else
			MsgBox("IP units: Based on Unified National Standard (UNC series), diameter and tensile-stress area are for Coarse-Pitch threaded rod." & vbCrLf & vbCrLf & "Tensile stress area = (PI/4)*(d-(0.9743/n))^2" & vbCrLf & "where d = nominal diameter; n = threads per inch", MsgBoxStyle.Information, ".QZ Tips")
		End If
	End Sub
	''' <summary>
	''' The mode comes from the button caption. It must equal exactly the text set in
	''' btnStress_Click or btnLoad_Click, or neither branch runs.
	''' </summary>
	Private Sub btnCalcStress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcStress.Click
		'This panel belongs to either stress or load calculation based on .text caption value

		If btnCalcStress.Text = "calc Stress" Then

			' MenuItem4 checked means SI units.
			If MenuItem4.Checked = True Then
				Calculate_ActualStress_SI()
			Else
				Calculate_ActualStress_IP()
			End If

			' save button show if info completed
			PicSaveStressLoad.Visible = (txtStressActual.Text <> "")
		End If
		If btnCalcStress.Text = "calc Load" Then

			If MenuItem4.Checked = True Then
				Calculate_ActualLoad_SI()
			Else
				Calculate_ActualLoad_IP()
			End If

			' save button show if info completed
			PicSaveStressLoad.Visible = (txtLoadstress.Text <> "")
		End If

	End Sub
	Private Sub btnStress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStress.Click
		'Step-1	Locate the anchor(s) to be used or selected a acceptable anchor(s)
		'Step-2	Load Calculation
		'Step-3	Choose size rod for application on selected anchor(s)
		'Step-4	Calculate working stress or allowable stress

		PanelStress.Visible = True
		PanelStress.Left = 12
		btnCalcStress.Text = "calc Stress"

		' When the cboD index set below changes, cboD_SelectedIndexChanged replaces this with the
		' table area, or clears it for index 0.
		txtRootstress.Text = txtRootArea.Text

		' The caption was set to "calc Stress" first, so the TextChanged handler this raises
		' clears the old actual stress.
		txtLoadstress.Text = txtLoadAll.Text
		txtLoadstress.BackColor = Color.White
		lblLoadStress.Text = "Load ="

		txtStressActual.BackColor = Color.Yellow
		txtStressActual.Text = ""
		lblActualStress.Text = "Actual Stress ="

		' show DB used for size rod
		cboD.SelectedIndex = lblcboDIndex.Text

		' memory selection
		MenuItem2.Enabled = False

		' disable following function while actual stress/load enabled
		btnStress.Visible = False
		btnLoad.Visible = False
		btnCalc.Visible = False
		PicSaveSize.Visible = False

		lblSize.Focus()

	End Sub
	Private Sub btnCloseStress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseStress.Click
		' Close and set btnstress visible true 
		PanelStress.Visible = False

		' Undoes what btnStress_Click and btnLoad_Click hid, and hides the save picture for the
		' closed panel.
		btnCalcStress.Visible = True
		btnStress.Visible = True
		btnLoad.Visible = True
		btnCalc.Visible = True
		PicSaveSize.Visible = True

		PicSaveStressLoad.Visible = False

		' memory selection
		MenuItem2.Enabled = True
	End Sub
	Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoad.Click
		PanelStress.Visible = True
		PanelStress.Left = 12
		' Must come before txtLoadstress is cleared below. Under the old "calc Stress" caption,
		' txtLoadstress_TextChanged would wipe the allowable stress copied from txtStress.
		btnCalcStress.Text = "calc Load"

		txtRootstress.Text = txtRootArea.Text

		txtStressActual.Text = txtStress.Text
		txtStressActual.BackColor = Color.White
		lblActualStress.Text = "Allowable Stress ="

		lblLoadStress.Text = "Max. Load ="
		txtLoadstress.BackColor = Color.Yellow
		txtLoadstress.Text = ""

		' show DB used for size rod
		cboD.SelectedIndex = lblcboDIndex.Text

		' memory selection
		MenuItem2.Enabled = False

		' disable following function while actual stress/load enabled
		btnStress.Visible = False
		btnLoad.Visible = False
		btnCalc.Visible = False
		PicSaveSize.Visible = False

		lblSize.Focus()

	End Sub

	Private Sub cboD_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboD.SelectedIndexChanged

		' option 1 - using combo box 
		If MenuItem4.Checked = True Then
			' SI Methods
			RodSize_SI()
		Else
			' IP Methods
			RodSize_IP()
		End If

		btnCalcStress.Visible = True

	End Sub

	' reference pdf pp117
	Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
		'	exit menu item with msg
		' On Click MenuItem, switch exit menu
		Dim answer As Integer
		answer = MsgBox("Thank you for using FieldCalc software." & vbCrLf & "for more, visit www.fieldcalc.example" & vbCrLf & vbCrLf & "EXIT now?", vbQuestion + vbYesNo, "Exit")
		If answer = vbYes Then
			ExitConfirmed = True
			System.Windows.Forms.Application.Exit()
		End If
	End Sub
	' Set once the exit menu item is answered Yes, so that OnClosing does not ask again.
	Private ExitConfirmed As Boolean
	'	Called on both control menuitem and X button
	Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)

		' EXIT from UI control with msg
		If ExitConfirmed Then Exit Sub
		Dim answer As Integer
		answer = MsgBox("Thank you for using FieldCalc software." & vbCrLf & "for more, visit www.fieldcalc.example" & vbCrLf & vbCrLf & "EXIT now?", vbQuestion + vbYesNo, "Exit")
		If answer = vbNo Then
			' Cancelling keeps the form open when the user answers No.
			e.Cancel = True
		End If
	End Sub
	'Form event to take out virtual keyboard
	Private Sub tRod_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
		lblTitle.Focus()
	End Sub
	Private Sub PanelStress_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelStress.GotFocus
	End Sub
	'Draw edge lines
	Private Sub PanelStress_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelStress.Paint

		' Draw line to screen.
		' declare an object variable named - g - from Graphics member e of sub

		' reference pdf pp69 - all the coding are at output display area

		Dim g As Graphics = e.Graphics

		Dim redPen As New Pen(Color.Red)
		' The border coordinates are fixed pixels and do not follow the panel if it is resized.
		g.DrawLine(redPen, 0, 0, 0, 127)
		g.DrawLine(redPen, 203, 0, 203, 127) '2
		g.DrawLine(redPen, 0, 0, 203, 0)
		g.DrawLine(redPen, 0, 127, 203, 127) '2

		' to avoid shadow 
		Dim yellowPen As New Pen(Color.Yellow)

		' These yellow lines sit one pixel inside the red right and bottom edges.
		g.DrawLine(yellowPen, 202, 0, 202, 126)

		g.DrawLine(yellowPen, 0, 126, 202, 126)
		redPen.Dispose()
		yellowPen.Dispose()

	End Sub
	' -> F_ModUnit
	' Modularize coding for Unit Menu Item selection

	Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

		lblUnit.Text = "SI"

		MenuItem4.Checked = True
		MenuItem5.Checked = False

		Save_UnitFile()

		Load_UnitFile()

		' This reads lblUnit after Load_UnitFile has run, not the value set at the top of the
		' handler.
		If lblUnit.Text = "SI" Then
			SI_Unit()
		Else
			IP_Unit()

		End If
	End Sub
	Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

		lblUnit.Text = "IP"

		MenuItem4.Checked = False
		MenuItem5.Checked = True

		Save_UnitFile()

		Load_UnitFile()

		If lblUnit.Text = "SI" Then
			SI_Unit()
		Else
			IP_Unit()

		End If
	End Sub

	Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
		' about

		MsgBox("tRod 2.0 (free)" & vbCrLf & vbCrLf & "by Jane Doe, PE, CE" & vbCrLf & Chr(169) & " 2009-2012 .QZ FieldCalc SD" & vbCrLf & vbCrLf & "Designed for PPC2003, WM5.0, WM6.0, WM6.5 and PC.", MsgBoxStyle.OkOnly, "About")
	End Sub
	Private Sub txtLoadstress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoadstress.TextChanged
		' In stress mode an edited load makes the shown stress stale. In load mode this box is the
		' output, so nothing is cleared.
		If btnCalcStress.Text = "calc Stress" Then
			txtStressActual.Text = ""
			PicSaveStressLoad.Visible = False
		End If
	End Sub
#End Region

End Class
