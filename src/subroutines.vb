''' <summary>
''' Shows or hides the three phase voltage rows (caption label, value text box, unit label) on the
''' EC20Diagnostics form, and sets their captions to match the sensing setup.
''' acsensingVoltageDisplay reads the form's acsensingNumOfPhases and acsensingVoltageFormat fields,
''' so both must be set before it is called. HideVoltageDisplay hides all nine controls and leaves
''' the captions unchanged.
''' </summary>
Module subroutines

    ''' <summary>
    ''' Picks a layout from the phase count, then sets the caption and visibility of each row. Only
    ''' rows that end up visible get a new caption, so hidden rows may keep stale text until they
    ''' are shown again.
    ''' </summary>
    Public Sub acsensingVoltageDisplay()

        ' With one phase the voltage format is never checked, so row A always reads "Phase A
        ' Voltage".
        If EC20Diagnostics.acsensingNumOfPhases = 1 Then
            EC20Diagnostics.lblPhaseAVoltage.Text = "Phase A Voltage"
            EC20Diagnostics.lblPhaseAVoltage.Visible = True
            EC20Diagnostics.txtPhaseAVoltage.Visible = True
            EC20Diagnostics.lblPhaseAVoltageUnit.Visible = True
            EC20Diagnostics.lblPhaseBVoltage.Visible = False
            EC20Diagnostics.txtPhaseBVoltage.Visible = False
            EC20Diagnostics.lblPhaseBVoltageUnit.Visible = False
            EC20Diagnostics.lblPhaseCVoltage.Visible = False
            EC20Diagnostics.txtPhaseCVoltage.Visible = False
            EC20Diagnostics.lblPhaseCVoltageUnit.Visible = False
        ElseIf EC20Diagnostics.acsensingNumOfPhases = 2 Then
            ' Two phases in line-to-neutral format give two separate readings, shown in rows A and
            ' B.
            If EC20Diagnostics.acsensingVoltageFormat = EC20Diagnostics.LINE_TO_NEUTRAL Then
                EC20Diagnostics.lblPhaseAVoltage.Text = "Phase A Voltage"
                EC20Diagnostics.lblPhaseAVoltage.Visible = True
                EC20Diagnostics.txtPhaseAVoltage.Visible = True
                EC20Diagnostics.lblPhaseAVoltageUnit.Visible = True
                EC20Diagnostics.lblPhaseBVoltage.Text = "Phase B Voltage"
                EC20Diagnostics.lblPhaseBVoltage.Visible = True
                EC20Diagnostics.txtPhaseBVoltage.Visible = True
                EC20Diagnostics.lblPhaseBVoltageUnit.Visible = True
                EC20Diagnostics.lblPhaseCVoltage.Visible = False
                EC20Diagnostics.txtPhaseCVoltage.Visible = False
                EC20Diagnostics.lblPhaseCVoltageUnit.Visible = False
            Else
                ' In any other format, two phases give a single line-to-line reading, so only row
                ' A is shown, captioned "A - B Voltage".
                EC20Diagnostics.lblPhaseAVoltage.Text = "A - B Voltage"
                EC20Diagnostics.lblPhaseAVoltage.Visible = True
                EC20Diagnostics.txtPhaseAVoltage.Visible = True
                EC20Diagnostics.lblPhaseAVoltageUnit.Visible = True
                EC20Diagnostics.lblPhaseBVoltage.Visible = False
                EC20Diagnostics.txtPhaseBVoltage.Visible = False
                EC20Diagnostics.lblPhaseBVoltageUnit.Visible = False
                EC20Diagnostics.lblPhaseCVoltage.Visible = False
                EC20Diagnostics.txtPhaseCVoltage.Visible = False
                EC20Diagnostics.lblPhaseCVoltageUnit.Visible = False

            End If
        Else
            ' This branch takes every phase count other than 1 or 2, including 0 or 4, and always
            ' shows all three rows. Each row checks the format on its own.
            If EC20Diagnostics.acsensingVoltageFormat = EC20Diagnostics.LINE_TO_NEUTRAL Then
                EC20Diagnostics.lblPhaseAVoltage.Text = "Phase A Voltage"
            Else
                EC20Diagnostics.lblPhaseAVoltage.Text = "A - B Voltage"
            End If
            EC20Diagnostics.lblPhaseAVoltage.Visible = True
            EC20Diagnostics.txtPhaseAVoltage.Visible = True
            EC20Diagnostics.lblPhaseAVoltageUnit.Visible = True
            If EC20Diagnostics.acsensingVoltageFormat = EC20Diagnostics.LINE_TO_NEUTRAL Then
                EC20Diagnostics.lblPhaseBVoltage.Text = "Phase B Voltage"
            Else
                ' Line-to-line captions go around the phases in order: A-B, B-C, then C-A.
                EC20Diagnostics.lblPhaseBVoltage.Text = "B - C Voltage"
            End If
            EC20Diagnostics.lblPhaseBVoltage.Visible = True
            EC20Diagnostics.txtPhaseBVoltage.Visible = True
            EC20Diagnostics.lblPhaseBVoltageUnit.Visible = True
            If EC20Diagnostics.acsensingVoltageFormat = EC20Diagnostics.LINE_TO_NEUTRAL Then
                EC20Diagnostics.lblPhaseCVoltage.Text = "Phase C Voltage"
            Else
                EC20Diagnostics.lblPhaseCVoltage.Text = "C - A Voltage"
            End If
            EC20Diagnostics.lblPhaseCVoltage.Visible = True
            EC20Diagnostics.txtPhaseCVoltage.Visible = True
            EC20Diagnostics.lblPhaseCVoltageUnit.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Hides only the nine controls and does not reset captions. A later call to
    ''' acsensingVoltageDisplay sets the captions again for the rows it shows.
    ''' </summary>
    Public Sub HideVoltageDisplay()
        EC20Diagnostics.txtPhaseAVoltage.Visible = False
        EC20Diagnostics.lblPhaseAVoltage.Visible = False
        EC20Diagnostics.lblPhaseAVoltageUnit.Visible = False

        EC20Diagnostics.txtPhaseBVoltage.Visible = False
        EC20Diagnostics.lblPhaseBVoltage.Visible = False
        EC20Diagnostics.lblPhaseBVoltageUnit.Visible = False

        EC20Diagnostics.txtPhaseCVoltage.Visible = False
        EC20Diagnostics.lblPhaseCVoltage.Visible = False
        EC20Diagnostics.lblPhaseCVoltageUnit.Visible = False

    End Sub


End Module
