' Sizes a threaded rod for a lifting load. On load, the form is centred, its controls are styled,
' and each drop-down list is overlaid with a text box for typing. The load and safety-factor lists
' are then filled and the unit mode is chosen. Picking from a list copies the value into its text
' box. The Calc button runs the SI or IP routine. The SI routine checks the three text boxes,
' works out the tensile area needed, and picks the smallest metric size in its table whose root
' area covers that area.
Imports System.Windows.Forms.Screen

Partial Public Class tRod
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' The form is placed at the centre of the primary screen. For example, a 1920-pixel-wide
	''' screen and an 800-pixel-wide form give X = (1920 - 800) / 2 = 560.
	''' </summary>
	Private Sub tRod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim r As Rectangle = PrimaryScreen.Bounds
		Location = New Point((r.Width - Width) / 2, (r.Height - Height) / 2)
		'===== Data Calculation =======
		'=== Tensile Calculation =====
		'Display a list of load which is used in lifting in the cboLoad
		btnCalc.BackColor = Color.GreenYellow
		btnCalc.ForeColor = Color.Blue
		btnQnStress.BackColor = Color.WhiteSmoke
		btnStress.BackColor = Color.LightGray
		btnStress.ForeColor = Color.Blue
		btnLoad.BackColor = Color.LightGray
		btnLoad.ForeColor = Color.Blue
		btnQnRootArea.BackColor = Color.WhiteSmoke
		btnQnRodSize.BackColor = Color.WhiteSmoke
		Label10.BackColor = Color.LightGray
		btnCalcStress.BackColor = Color.GreenYellow
		btnCloseStress.BackColor = Color.GreenYellow
		cboLoad.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList
		'txtLoad place on top of cboLoad
		txtLoad.Bounds = cboLoad.Bounds
		' This leaves the rightmost 14 pixels of cboLoad uncovered.
		txtLoad.Width = txtLoad.Width - 14 'to clear corner of cboLoad
		cboSF.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList
		txtSF.Bounds = cboSF.Bounds
		txtSF.Width = txtSF.Width - 14 'to clear corner of cboSF
		cboStress.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList
		txtStress.Bounds = cboStress.Bounds
		txtStress.Width = txtStress.Width - 14 'to clear corner of cboStress

		' These are untyped, so they are Object; the Step 0.5 loop below then runs with Double
		' values.
		Dim SF
		Dim Load
		cboD.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList
		' This adds 50 entries: 100, 200, up to 5000.
		For Load = 100 To 5000 Step 100
			cboLoad.Items.Add(Load)
		Next Load
		' The defaults go straight into the text boxes, because no combo item is selected at
		' start-up. The calculation reads only the text boxes.
		txtLoad.Text = 500
		' This adds 9 entries: 1, 1.5, up to 5.
		For SF = 1 To 5 Step 0.5
			cboSF.Items.Add(SF)
		Next SF
		txtSF.Text = 3

		Load_UnitFile()
		' MenuItem4.Checked decides the unit mode at start-up, just as it picks the calculation
		' routine in btnCalc_Click.
		If MenuItem4.Checked Then 'General unit  in SI
			SI_Unit()
		Else
			IP_Unit()
		End If
	End Sub
	''' <summary>
	''' Each list selection overwrites whatever was typed in the matching text box, which is where
	''' the calculation reads its input.
	''' </summary>
	Private Sub cboLoad_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLoad.SelectedIndexChanged
		txtLoad.Text = cboLoad.SelectedItem
	End Sub
	Private Sub cboSF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSF.SelectedIndexChanged
		txtSF.Text = cboSF.SelectedItem
	End Sub
	Private Sub cboStress_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStress.SelectedIndexChanged
		txtStress.Text = cboStress.SelectedItem
	End Sub

	''' <summary>
	''' MenuItem4.Checked picks the SI routine; otherwise the IP routine runs.
	''' </summary>
	Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
		If MenuItem4.Checked Then
			CalculateRodSize_SI()
		Else
			CalculateRodSize_IP()
		End If
	End Sub

	Private Sub CalculateRodSize_SI()
		' With this in place, a run-time error in any statement below is skipped and execution
		' moves on to the next line.
		On Error Resume Next
		' The text is converted to a number for this comparison. Each check puts focus on the bad
		' field, selects its whole text, and stops before any result is written.
		If txtLoad.Text <= 0 Then
			MsgBox("Invalid Input - Load must be > 0!", MsgBoxStyle.Question, "input error")
			txtLoad.Focus()
			txtLoad.SelectionStart = 0
			txtLoad.SelectionLength = Len(txtLoad.Text)
			Exit Sub
		End If
		If txtSF.Text < 1 Then
			MsgBox("Invalid Input - Safety Factor, SF must be >= 1!", MsgBoxStyle.Question, "input error")
			txtSF.Focus()
			txtSF.SelectionStart = 0
			txtSF.SelectionLength = Len(txtSF.Text)
			Exit Sub
		End If
		If txtStress.Text <= 0 Then
			MsgBox("Invalid Input - Tensile Stress must be > 0!", MsgBoxStyle.Question, "input error")
			txtStress.Focus()
			txtStress.SelectionStart = 0
			txtStress.SelectionLength = Len(txtStress.Text)
			Exit Sub
		End If

		Dim Load As Double = txtLoad.Text
		Dim W As Double
		Dim SF As Double = txtSF.Text
		Dim T As Double = txtStress.Text
		Dim A As Double

		' The safety factor scales the load before sizing. For example, 500 with SF 3 gives W =
		' 1500.
		W = Load * SF
		txtLoadAll.Text = Format(W, "#,##0.0")
		' The formatted text is parsed back into a number. In a culture with comma grouping,
		' "1,500.0" shows as "1500 kg".
		lblLoad.Text = CDbl(txtLoadAll.Text) & " kg"
		lblStress.Text = CDbl(txtStress.Text) & " MPa (N/mm" & Chr(178) & ")"

		' The load is multiplied by 9.81 to get newtons. For example, W = 1500 and T = 100 give A
		' = 1500 × 9.81 / 100 = 147.15 mm².
		A = W * 9.81 / T '-->MPa=N/mm2
		txtRodArea.Text = Format(A, "#,##0.0")
		' The bands run on from one another. Each band's upper bound is the root area it reports,
		' so any A > 0 hits exactly one band. A value on a bound goes to the smaller size: A =
		' 1.27 gives M1.6. lblcboDIndex gets the 1-based position of the size in this table.
		If A <= 1.27 Then
			txtRodSize.Text = 1.6 : txtRootArea.Text = 1.27
			lblRodSize.Text = txtRodSize.Text & " mm (M1.6)" : lblSize.Text = "(M1.6)"
			lblcboDIndex.Text = 1
		End If
		If A > 1.27 And A <= 2.07 Then
			txtRodSize.Text = 2 : txtRootArea.Text = 2.07
			lblRodSize.Text = txtRodSize.Text & " mm (M2)" : lblSize.Text = "(M2)"
			lblcboDIndex.Text = 2
		End If
		If A > 2.07 And A <= 3.39 Then
			txtRodSize.Text = 2.5 : txtRootArea.Text = 3.39
			lblRodSize.Text = txtRodSize.Text & " mm (M2.5)" : lblSize.Text = "(M2.5)"
			lblcboDIndex.Text = 3
		End If
		If A > 3.39 And A <= 5.03 Then
			txtRodSize.Text = 3 : txtRootArea.Text = 5.03
			lblRodSize.Text = txtRodSize.Text & " mm (M3)" : lblSize.Text = "(M3)"
			lblcboDIndex.Text = 4
		End If
		If A > 5.03 And A <= 6.78 Then
			txtRodSize.Text = 3.5 : txtRootArea.Text = 6.78
			lblRodSize.Text = txtRodSize.Text & " mm (M3.5)" : lblSize.Text = "(M3.5)"
			lblcboDIndex.Text = 5
		End If
		If A > 6.78 And A <= 8.78 Then
			txtRodSize.Text = 4 : txtRootArea.Text = 8.78
			lblRodSize.Text = txtRodSize.Text & " mm (M4)" : lblSize.Text = "(M4)"
			lblcboDIndex.Text = 6
		End If
		If A > 8.78 And A <= 14.2 Then
			txtRodSize.Text = 5 : txtRootArea.Text = 14.2
			lblRodSize.Text = txtRodSize.Text & " mm (M5)" : lblSize.Text = "(M5)"
			lblcboDIndex.Text = 7
		End If
		If A > 14.2 And A <= 20.1 Then
			txtRodSize.Text = 6 : txtRootArea.Text = 20.1
			lblRodSize.Text = txtRodSize.Text & " mm (M6)" : lblSize.Text = "(M6)"
			lblcboDIndex.Text = 8
		End If
		If A > 20.1 And A <= 36.6 Then
			txtRodSize.Text = 8 : txtRootArea.Text = 36.6
			lblRodSize.Text = txtRodSize.Text & " mm (M8)" : lblSize.Text = "(M8)"
			lblcboDIndex.Text = 9
		End If
		If A > 36.6 And A <= 58 Then
			txtRodSize.Text = 10 : txtRootArea.Text = 58
			lblRodSize.Text = txtRodSize.Text & " mm (M10)" : lblSize.Text = "(M10)"
			lblcboDIndex.Text = 10
		End If
		If A > 58 And A <= 84.3 Then
			txtRodSize.Text = 12 : txtRootArea.Text = 84.3
			lblRodSize.Text = txtRodSize.Text & " mm (M12)" : lblSize.Text = "(M12)"
			lblcboDIndex.Text = 11
		End If
		If A > 84.3 And A <= 115.4 Then
			txtRodSize.Text = 14 : txtRootArea.Text = 115.4
			lblRodSize.Text = txtRodSize.Text & " mm (M14)" : lblSize.Text = "(M14)"
			lblcboDIndex.Text = 12
		End If
		' The worked A = 147.15 falls in this band, giving M16 with a root area of 156.7 and index
		' 13.
		If A > 115.4 And A <= 156.7 Then
			txtRodSize.Text = 16 : txtRootArea.Text = 156.7
			lblRodSize.Text = txtRodSize.Text & " mm (M16)" : lblSize.Text = "(M16)"
			lblcboDIndex.Text = 13
		End If
		If A > 156.7 And A <= 192.5 Then
			txtRodSize.Text = 18 : txtRootArea.Text = 192.5
			lblRodSize.Text = txtRodSize.Text & " mm (M18)" : lblSize.Text = "(M18)"
			lblcboDIndex.Text = 14
		End If
		If A > 192.5 And A <= 244.8 Then
			txtRodSize.Text = 20 : txtRootArea.Text = 244.8
			lblRodSize.Text = txtRodSize.Text & " mm (M20)" : lblSize.Text = "(M20)"
			lblcboDIndex.Text = 15
		End If
		If A > 244.8 And A <= 303.4 Then
			txtRodSize.Text = 22 : txtRootArea.Text = 303.4
			lblRodSize.Text = txtRodSize.Text & " mm (M22)" : lblSize.Text = "(M22)"
			lblcboDIndex.Text = 16
		End If
		If A > 303.4 And A <= 352.5 Then
			txtRodSize.Text = 24 : txtRootArea.Text = 352.5
			lblRodSize.Text = txtRodSize.Text & " mm (M24)" : lblSize.Text = "(M24)"
			lblcboDIndex.Text = 17
		End If
		If A > 352.5 And A <= 560.6 Then
			txtRodSize.Text = 30 : txtRootArea.Text = 560.6
			lblRodSize.Text = txtRodSize.Text & " mm (M30)" : lblSize.Text = "(M30)"
			lblcboDIndex.Text = 18
		End If
		If A > 560.6 And A <= 816.7 Then
			txtRodSize.Text = 36 : txtRootArea.Text = 816.7
			lblRodSize.Text = txtRodSize.Text & " mm (M36)" : lblSize.Text = "(M36)"
			lblcboDIndex.Text = 19
		End If
		If A > 816.7 And A <= 1120 Then
			txtRodSize.Text = 42 : txtRootArea.Text = 1120
			lblRodSize.Text = txtRodSize.Text & " mm (M42)" : lblSize.Text = "(M42)"
			lblcboDIndex.Text = 20
		End If
		If A > 1120 And A <= 1470 Then
			txtRodSize.Text = 48 : txtRootArea.Text = 1470
			lblRodSize.Text = txtRodSize.Text & " mm (M48)" : lblSize.Text = "(M48)"
			lblcboDIndex.Text = 21
		End If
		If A > 1470 And A <= 2030 Then
			txtRodSize.Text = 56 : txtRootArea.Text = 2030
			lblRodSize.Text = txtRodSize.Text & " mm (M56)" : lblSize.Text = "(M56)"
			lblcboDIndex.Text = 22
		End If
		If A > 2030 And A <= 2680 Then
			txtRodSize.Text = 64 : txtRootArea.Text = 2680
			lblRodSize.Text = txtRodSize.Text & " mm (M64)" : lblSize.Text = "(M64)"
			lblcboDIndex.Text = 23
		End If
		If A > 2680 And A <= 3460 Then
			txtRodSize.Text = 72 : txtRootArea.Text = 3460
			lblRodSize.Text = txtRodSize.Text & " mm (M72)" : lblSize.Text = "(M72)"
			lblcboDIndex.Text = 24
		End If
		If A > 3460 And A <= 4340 Then
			txtRodSize.Text = 80 : txtRootArea.Text = 4340
			lblRodSize.Text = txtRodSize.Text & " mm (M80)" : lblSize.Text = "(M80)"
			lblcboDIndex.Text = 25
		End If
		If A > 4340 And A <= 5590 Then
			txtRodSize.Text = 90 : txtRootArea.Text = 5590
			lblRodSize.Text = txtRodSize.Text & " mm (M90)" : lblSize.Text = "(M90)"
			lblcboDIndex.Text = 26
		End If
		If A > 5590 And A <= 6990 Then
			txtRodSize.Text = 100 : txtRootArea.Text = 6990
			lblRodSize.Text = txtRodSize.Text & " mm (M100)" : lblSize.Text = "(M100)"
			lblcboDIndex.Text = 27
		End If
		' Above the largest tabulated root area, no size is chosen. The index is set to 0, the
		' root area shows "N.A.", and an alert is shown. The result controls below are still made
		' visible.
		If A > 6990 Then
			txtRodSize.Text = ">100" : txtRootArea.Text = "N.A."
			lblRodSize.Text = ">100 mm" : lblSize.Text = ""
			lblcboDIndex.Text = 0
			MsgBox("Rod Diameter > 100 mm. Data not available in this program.", MsgBoxStyle.Critical, "Result Alert")
		End If
		' These appear only when the routine reaches its end. An input error exits earlier and
		' leaves them as they were.
		btnStress.Visible = True
		btnLoad.Visible = True
		PicSaveSize.Visible = True
	End Sub

End Class
