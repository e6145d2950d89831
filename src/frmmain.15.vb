Imports System.Math
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    '*********************************************************
    '**** Compute Effective Dielectric Constant and ********** 
    ' **** Characteristic Impedance of a Narrow Strip  ***
    '*********************************************************

    Function Narrow(ByVal AttenOpt As Integer, ByVal Bv As Double, ByVal rs As Double) As Double

        Dim x As Double = 0
        Dim e As Double = 0
        Dim w As Double
        Dim metresperinch As Double ' used to convert from inches to meters
        w = 0
        metresperinch = 0.0254
        Try
            ' If parsing fails, the handler shows the message and the function returns 0.
            w = Double.Parse(txtwidth.Text)

            If optenglish.Checked = False Then
                ' 39.37/1000 inches per millimetre, so 2 mm becomes 0.07874 inches.
                w = w * 39.37 / 1000 ' convert mm to inches.
            Else

            End If
            ' Continue with calculation if width OK.

            x = t / w ' x is the ratio of thickness/width
            ' Compute ENDC (E effective numerical dielectric constant (e sub eff)) 
            If x > 0 Then

                e = -10.878 + 11.378 * Exp(x) - 10.275 * x - 7.6386 * x ^ 2 + 3.0422 * x * x ^ 2 - 8.2944 * x ^ 2 ^ 2 + 7.5812 * x * x ^ 2 ^ 2 - 4.4012 * (x * x ^ 2) ^ 2 + 1.1159 * x * (x * x ^ 2) ^ 2

            Else
                ' With zero thickness the fit is skipped and e is fixed at 0.5.
                e = 0.5

            End If

            z = 60 / Sqrt(dk) * Log(4 * Bv / (PI * w * e))  ' computing the impedance
            ' metresperinch turns Bv from inches into metres, so the loss is per metre.
            acn = rs / (2 * PI * z * metresperinch * Bv) * (1 + Bv / (e * w) * (0.5 + 0.669 * x - 0.255 * (x ^ 2) + 1 / PI * Log(4 * PI / x)))
            Narrow = z
        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " + ex.Message)
            Exit Function
        End Try

    End Function

    '*********************************************************
    '**** Compute Effective Dielectric Constant and ***********
    '**** Characteristic Impedance of a Wide Strip  ***********
    '*********************************************************

    Function Wide(ByVal AttenOpt As Integer, ByVal Bv As Double, ByVal rs As Double) As Double
        Dim e As Double = 0
        Dim lm As Double = 0
        Dim md As Double = 0
        Dim w As Double
        lm = 0
        md = 0
        w = 0
        e = 0
        Dim infin As Double = 1.708 * 10 ^ 38
        Dim U0 As Double = 376.73
        Dim metresperinch As Double = 0.0254 ' used to convert inches to meters
        Try
            w = Double.Parse(txtwidth.Text)

            If optenglish.Checked = False Then
                w = w * 39.37 / 1000 ' convert mm to inches.
            Else

            End If
            ' Continue with calculation if width OK.
            lm = 1 / (1 - t / Bv) ' Compute LM (L subscript m)
            ' lm is above 1 only when 0 < t < Bv. For example, t = 0.5 and Bv = 1 give lm = 2. At
            ' lm = 1 the Log(lm ^ 2 - 1) term would be Log(0).
            If lm > 1 Then
                e = (2 * lm * Log(lm + 1) - (lm - 1) * Log(lm ^ 2 - 1)) / PI
            Else
                e = 2 * lm * Log(lm + 1) / PI
            End If

            z = (94.15 / Sqrt(dk)) / (w / (Bv - t) + e)

            If lm > 1 Then
                md = lm + 2 * w * lm ^ 2 / Bv + (1 + t / Bv) * lm ^ 2 / PI * Log((lm + 1) / (lm - 1))
                acw = 4 * rs * dk * z * md / (metresperinch * Bv * U0 ^ 2)
            Else
                ' The Log((lm+1)/(lm-1)) term needs lm > 1, so the loss is set very large instead.
                acw = infin / 100
            End If
            Wide = z ' the return value
        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " + ex.Message)
            Exit Function
        End Try


    End Function
End Class
