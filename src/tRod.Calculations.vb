' Sizes a threaded rod for a tensile load in inch-pound units, and checks the stress in a given
' rod in SI units. Both methods read their inputs from the form's text boxes and write their
' results back to boxes and labels. CalculateRodSize_IP validates the load, safety factor and
' allowable stress, multiplies the load by the factor, and divides by the stress to get a required
' area. It then picks the one tabled size band that covers that area and fills in the size, root
' area, labels and index text. Calculate_ActualStress_SI validates an area and a load, divides the
' scaled load by the area, and warns above 62. The shown code keeps no fields; all state lives in
' the controls, and both methods run under On Error Resume Next, so a runtime error moves on to
' the next statement instead of leaving the method.
Partial Public Class tRod
    Inherits System.Windows.Forms.Form

#Region "Calculation Methods"

#Region "Subroutine Calculate IP Rod Size based on Load and Stress"
    Private Sub CalculateRodSize_IP() 'can be function also
        On Error Resume Next

        'Validate entries
        If CDbl(txtLoad.Text) <= 0 Then
            ' Each check follows the same pattern: show a message, move focus to the failing box,
            ' select its whole text so typing replaces it, and leave before any result is written.
            ' Results from the previous run therefore stay on screen after a rejected input.
            MsgBox("Invalid Input - Load must be > 0!", MsgBoxStyle.Information, "input error")

            txtLoad.Focus()

            txtLoad.SelectionStart = 0
            txtLoad.SelectionLength = Len(txtLoad.Text)
            Exit Sub
        End If

        ' A factor of exactly 1 is accepted, so the net force is never smaller than the entered
        ' load.
        If CDbl(txtSF.Text) < 1 Then
            MsgBox("Invalid Input - Safety Factor, SF must be >= 1!", MsgBoxStyle.Information, "input error")

            txtSF.Focus()

            txtSF.SelectionStart = 0
            txtSF.SelectionLength = Len(txtSF.Text)
            Exit Sub
        End If

        ' Stress must be strictly positive because it becomes the divisor for the required area
        ' further down.
        If CDbl(txtStress.Text) <= 0 Then
            MsgBox("Invalid Input - Tensile Stress must be > 0!", MsgBoxStyle.Information, "input error")

            txtStress.Focus()

            txtStress.SelectionStart = 0
            txtStress.SelectionLength = Len(txtStress.Text)
            Exit Sub
        End If

        Dim A, F, P, S, SF As Double 'P = Load, F = net Force
        ' The text is converted to Double implicitly; the three checks above have already required
        ' each value to be in range.
        P = txtLoad.Text
        SF = txtSF.Text
        S = txtStress.Text
        ' Net force is load times safety factor; for example, load 500 and SF 2 give F = 1000,
        ' shown as 1,000.0.
        F = P * SF
        ' The load label below is parsed back from this formatted text, so it shows F rounded to
        ' one decimal; for example, 1234.56 becomes 1234.6 lb.
        txtLoadAll.Text = Format(F, "#,##0.0")

        'Display results in logo bar

        lblLoad.Text = CDbl(txtLoadAll.Text) & " lb"
        lblStress.Text = CDbl(txtStress.Text) & " psi"


        ' Required area is net force over allowable stress; continuing the example with stress
        ' 20000, A = 1000 / 20000 = 0.05. S was checked above zero, so this division cannot be by
        ' zero.
        A = F / S 'Calculate RodSize
        ' Four decimals, so a small area such as 0.0042 does not show as 0.0.
        txtRodArea.Text = Format(A, "#,##0.0000")

        'Size 1
        If A <= 0.00263 Then 'Size 1
            ' Each band runs from just above the previous upper bound up to its own bound, and
            ' that bound is the root area written out. Exactly one band therefore matches a
            ' positive A, and the chosen rod is the smallest whose root area is at least A. An A
            ' equal to a bound, such as 0.00263, stays in the smaller size. txtRodSize must be set
            ' before lblRodSize, because the label reads that text back.
            txtRodSize.Text = 0.073
            txtRootArea.Text = 0.00263
            lblRodSize.Text = txtRodSize.Text & " in (Size 1)"
            lblSize.Text = "(Size 1)"
            ' lblcboDIndex holds the band's position in the table, counting up by one with no gaps
            ' even where the size numbers skip, so Size 8 gets 7.
            lblcboDIndex.Text = 1
        End If

        'Size 2
        If A > 0.00263 And A <= 0.0037 Then  'Size 2
            txtRodSize.Text = 0.086
            txtRootArea.Text = 0.0037
            lblRodSize.Text = txtRodSize.Text & " in (Size 2)"
            lblSize.Text = "(Size 2)"
            lblcboDIndex.Text = 2
        End If

        'Size 3
        If A > 0.0037 And A <= 0.00487 Then  'Size 3
            txtRodSize.Text = 0.099
            txtRootArea.Text = 0.00487
            lblRodSize.Text = txtRodSize.Text & " in (Size 3)"
            lblSize.Text = "(Size 3)"
            lblcboDIndex.Text = 3
        End If

        'Size 4
        If A > 0.00487 And A <= 0.00604 Then  'Size 4
            txtRodSize.Text = 0.112
            txtRootArea.Text = 0.00604
            lblRodSize.Text = txtRodSize.Text & " in (Size 4)"
            lblSize.Text = "(Size 4)"
            lblcboDIndex.Text = 4
        End If

        'Size 5
        If A > 0.00604 And A <= 0.00796 Then  'Size 5
            txtRodSize.Text = 0.125
            txtRootArea.Text = 0.00796
            lblRodSize.Text = txtRodSize.Text & " in (Size 5)"
            lblSize.Text = "(Size 5)"
            lblcboDIndex.Text = 5
        End If

        'Size 6
        If A > 0.00796 And A <= 0.00909 Then  'Size 6
            txtRodSize.Text = 0.138
            txtRootArea.Text = 0.00909
            lblRodSize.Text = txtRodSize.Text & " in (Size 6)"
            lblSize.Text = "(Size 6)"
            lblcboDIndex.Text = 6
        End If

        'Size 8
        If A > 0.00909 And A <= 0.014 Then  'Size 8
            txtRodSize.Text = 0.164
            txtRootArea.Text = 0.014
            lblRodSize.Text = txtRodSize.Text & " in (Size 8)"
            lblSize.Text = "(Size 8)"
            lblcboDIndex.Text = 7
        End If

        'Size 10
        If A > 0.014 And A <= 0.0175 Then  'Size 10
            txtRodSize.Text = 0.19
            txtRootArea.Text = 0.0175
            lblRodSize.Text = txtRodSize.Text & " in (Size 10)"
            lblSize.Text = "(Size 10)"
            lblcboDIndex.Text = 8
        End If

        'Size 12
        If A > 0.0175 And A <= 0.0242 Then  'Size 12
            txtRodSize.Text = 0.216
            txtRootArea.Text = 0.0242
            lblRodSize.Text = txtRodSize.Text & " in (Size 12)"
            lblSize.Text = "(Size 12)"
            lblcboDIndex.Text = 9
        End If

        'Size 14
        If A > 0.0242 And A <= 0.0318 Then  'Size 14
            txtRodSize.Text = 0.25
            txtRootArea.Text = 0.0318
            ' From this band on, the labels name the size as an inch fraction instead of a size
            ' number.
            lblRodSize.Text = txtRodSize.Text & " in (Size 1/4)"
            lblSize.Text = "(Size 1/4)"
            lblcboDIndex.Text = 10
        End If

        'Size 16
        If A > 0.0318 And A <= 0.0524 Then  'Size 16
            ' The worked A = 0.05 lands here: it is above 0.0318 and not over 0.0524, so the rod
            ' is 0.3125 in, the root area is 0.0524 and the index is 11.
            txtRodSize.Text = 0.3125
            txtRootArea.Text = 0.0524
            lblRodSize.Text = txtRodSize.Text & " in (Size 5/16)"
            lblSize.Text = "(Size 5/16)"
            lblcboDIndex.Text = 11
        End If

        'Size 20
        If A > 0.0524 And A <= 0.0775 Then  'Size 20
            txtRodSize.Text = 0.375
            txtRootArea.Text = 0.0775
            lblRodSize.Text = txtRodSize.Text & " in (Size 3/8)"
            lblSize.Text = "(Size 3/8)"
            lblcboDIndex.Text = 12
        End If

        'Size 24
        If A > 0.0775 And A <= 0.1063 Then  'Size 24
            txtRodSize.Text = 0.4375
            txtRootArea.Text = 0.1063
            lblRodSize.Text = txtRodSize.Text & " in (Size 7/16)"
            lblSize.Text = "(Size 7/16)"
            lblcboDIndex.Text = 13
        End If

        'Size 28
        If A > 0.1063 And A <= 0.1419 Then  'Size 28
            txtRodSize.Text = 0.5
            txtRootArea.Text = 0.1419
            lblRodSize.Text = txtRodSize.Text & " in (Size 1/2)"
            lblSize.Text = "(Size 1/2)"
            lblcboDIndex.Text = 14
        End If

        'Size 32
        If A > 0.1419 And A <= 0.182 Then  'Size 32
            txtRodSize.Text = 0.5625
            txtRootArea.Text = 0.182
            lblRodSize.Text = txtRodSize.Text & " in (Size 9/16)"
            lblSize.Text = "(Size 9/16)"
            lblcboDIndex.Text = 15
        End If

        'Size 36
        If A > 0.182 And A <= 0.226 Then  'Size 36
            txtRodSize.Text = 0.625
            txtRootArea.Text = 0.226
            lblRodSize.Text = txtRodSize.Text & " in (Size 5/8)"
            lblSize.Text = "(Size 5/8)"
            lblcboDIndex.Text = 16
        End If

        'Size 42
        If A > 0.226 And A <= 0.334 Then  'Size 42
            txtRodSize.Text = 0.75
            txtRootArea.Text = 0.334
            lblRodSize.Text = txtRodSize.Text & " in (Size 3/4)"
            lblSize.Text = "(Size 3/4)"
            lblcboDIndex.Text = 17
        End If

        'Size 48
        If A > 0.334 And A <= 0.462 Then   'Size 48
            txtRodSize.Text = 0.875
            txtRootArea.Text = 0.462
            lblRodSize.Text = txtRodSize.Text & " in (Size 7/8)"
            lblSize.Text = "(Size 7/8)"
            lblcboDIndex.Text = 18
        End If

        'Size 56
        If A > 0.462 And A <= 0.606 Then  'Size 56
            txtRodSize.Text = 1
            txtRootArea.Text = 0.606
            lblRodSize.Text = txtRodSize.Text & " in (Size 1)"
            lblSize.Text = "(Size 1)"
            lblcboDIndex.Text = 19
        End If

        'Size 64
        If A > 0.606 And A <= 0.969 Then   'Size 64
            txtRodSize.Text = 1.25
            txtRootArea.Text = 0.969
            lblRodSize.Text = txtRodSize.Text & " in (Size 1 1/4)"
            lblSize.Text = "(Size 1 1/4)"
            lblcboDIndex.Text = 20
        End If

        'Size 72
        If A > 0.969 And A <= 1.405 Then   'Size 72
            txtRodSize.Text = 1.5
            txtRootArea.Text = 1.405
            lblRodSize.Text = txtRodSize.Text & " in (Size 1 1/2)"
            lblSize.Text = "(Size 1 1/2)"
            lblcboDIndex.Text = 21
        End If

        'Size 80
        If A > 1.405 And A <= 1.9 Then   'Size 80
            txtRodSize.Text = 1.75
            txtRootArea.Text = 1.9
            lblRodSize.Text = txtRodSize.Text & " in (Size 1 3/4)"
            lblSize.Text = "(Size 1 3/4)"
            lblcboDIndex.Text = 22
        End If

        'Size 96
        If A > 1.9 And A <= 2.5 Then  'Size 96
            txtRodSize.Text = 2
            txtRootArea.Text = 2.5
            lblRodSize.Text = txtRodSize.Text & " in (Size 2)"
            lblSize.Text = "(Size 2)"
            lblcboDIndex.Text = 23
        End If

        'Size 104
        If A > 2.5 And A <= 3.25 Then   'Size 104
            txtRodSize.Text = 2.25
            txtRootArea.Text = 3.25
            lblRodSize.Text = txtRodSize.Text & " in (Size 2 1/4)"
            lblSize.Text = "(Size 2 1/4)"
            lblcboDIndex.Text = 24
        End If

        'Size 120
        If A > 3.25 And A <= 4 Then   'Size 120
            txtRodSize.Text = 2.5
            txtRootArea.Text = 4
            lblRodSize.Text = txtRodSize.Text & " in (Size 2 1/2)"
            lblSize.Text = "(Size 2 1/2)"
            lblcboDIndex.Text = 25
        End If

        'Size 136
        If A > 4 And A <= 4.93 Then   'Size 136
            txtRodSize.Text = 2.75
            txtRootArea.Text = 4.93
            lblRodSize.Text = txtRodSize.Text & " in (Size 2 3/4)"
            lblSize.Text = "(Size 2 3/4)"
            lblcboDIndex.Text = 26
        End If

        'Size 160
        If A > 4.93 And A <= 5.97 Then   'Size 160
            txtRodSize.Text = 3
            txtRootArea.Text = 5.97
            lblRodSize.Text = txtRodSize.Text & " in (Size 3)"
            lblSize.Text = "(Size 3)"
            lblcboDIndex.Text = 27
        End If

        'Size 176
        If A > 5.97 And A <= 7.1 Then   'Size 176
            txtRodSize.Text = 3.25
            txtRootArea.Text = 7.1
            lblRodSize.Text = txtRodSize.Text & " in (Size 3 1/4)"
            lblSize.Text = "(Size 3 1/4)"
            lblcboDIndex.Text = 28
        End If

        'Size 200
        If A > 7.1 And A <= 8.33 Then   'Size 200
            txtRodSize.Text = 3.5
            txtRootArea.Text = 8.33
            lblRodSize.Text = txtRodSize.Text & " in (Size 3 1/2)"
            lblSize.Text = "(Size 3 1/2)"
            lblcboDIndex.Text = 29
        End If

        'Size 224
        If A > 8.33 And A <= 9.66 Then   'Size 224
            txtRodSize.Text = 3.75
            txtRootArea.Text = 9.66
            lblRodSize.Text = txtRodSize.Text & " in (Size 3 3/4)"
            lblSize.Text = "(Size 3 3/4)"
            lblcboDIndex.Text = 30
        End If

        'Size 256
        If A > 9.66 And A <= 11.08 Then  'Size 256
            ' This is the largest tabled size, so 11.08 is the highest required area this method
            ' can match to a rod.
            txtRodSize.Text = 4
            txtRootArea.Text = 11.08
            lblRodSize.Text = txtRodSize.Text & " in (Size 4)"
            lblSize.Text = "(Size 4)"
            lblcboDIndex.Text = 31
        End If

        'Rod Diameter > 4 in
        If A > 11.08 Then
            ' Any A above 11.08 falls here. The text fields get placeholders instead of numbers,
            ' the index becomes 0, and a critical alert is shown. The method still goes on to the
            ' lines below afterwards.
            txtRodSize.Text = ">4"
            txtRootArea.Text = "N.A."
            lblRodSize.Text = ">4 in"
            lblSize.Text = ""
            lblcboDIndex.Text = 0
            MsgBox("Rod Diameter > 4 in. Data not available in this program.", MsgBoxStyle.Critical, "Result Alert")

        End If

        ' Reached after every calculation that passed validation, including the over-4-in case;
        ' these controls are shown only once a result exists.
        btnStress.Visible = True
        btnLoad.Visible = True
        PicSaveSize.Visible = True
    End Sub

#End Region

#Region "Subroutine Calculate SI Actual Stress based on Load and Tensile Area"
    Private Sub Calculate_ActualStress_SI() 'can be function also
        On Error Resume Next

        'Validate entries
        If CDbl(txtRootstress.Text) <= 0 Then
            ' Same check, focus, select and exit pattern as the IP method. The area is checked
            ' first because it becomes the divisor.
            MsgBox("Invalid Input - Tensile Area must be > 0!", MsgBoxStyle.Information, "input error")

            txtRootstress.Focus()

            txtRootstress.SelectionStart = 0
            txtRootstress.SelectionLength = Len(txtRootstress.Text)
            Exit Sub
        End If

        If CDbl(txtLoadstress.Text) <= 0 Then
            MsgBox("Invalid Input - Load must be > 0!", MsgBoxStyle.Information, "input error")

            txtLoadstress.Focus()

            txtLoadstress.SelectionStart = 0
            txtLoadstress.SelectionLength = Len(txtLoadstress.Text)
            Exit Sub
        End If

        Dim A, F, P As Double 'A = Tensile Area, F = net Force, P = Stress
        A = CDbl(txtRootstress.Text)
        ' The load is multiplied by 9.81 before dividing by the area. For example, load 100 and
        ' area 20 give F = 981 and P = 49.05, shown as 49.1, with no warning.
        F = CDbl(txtLoadstress.Text) * 9.81
        P = F / A
        ' The result is written before the limit check, so it stays displayed even when the
        ' warning appears.
        txtStressActual.Text = Format(P, "#,##0.0")
        ' The comparison uses P, not the rounded display text, so 62.04 (shown as 62.0) warns too.
        If P > 62 Then
            ' The warning only informs the user; nothing is cleared, and the computed stress
            ' remains in txtStressActual.
            MsgBox("For steel rod, Tensile stress is greater than maximum allowable stress of 62 MPa (N/mm" & Chr(178) & ") for general service application!", MsgBoxStyle.Exclamation, "Result Alert")

        End If

    End Sub

#End Region
#End Region


End Class
