Partial Public Class frmHelpWide
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills GridT1 with one row per whole Celsius degree from 0 to 1800: the degree, its
    ''' Fahrenheit value and the Type B thermocouple voltage in mV with three decimals, as
    ''' GetTypeR does. The voltages come from the ITS-90 reference polynomials for Type B (0 to
    ''' 630.615 °C and 630.615 to 1820 °C), which give the published table values, e.g. 100 °C
    ''' 0.033, 1000 °C 4.834, 1800 °C 13.591.
    ''' </summary>
    Private Sub GetTypeB()
        Dim arrLow() As Double = {0.0, -0.00024650818346, 0.0000059040421171, -1.3257931636E-09, 1.5668291901E-12, -1.694452924E-15, 6.2990347094E-19}
        Dim arrHigh() As Double = {-3.8938168621, 0.02857174747, -0.0000848851047850, 0.00000015785280164, -1.6835344864E-10, 1.1109794013E-13, -4.4515431033E-17, 9.8975640821E-21, -9.3791330289E-25}
        Dim TypeB(1800) As String
        Dim arrCoef() As Double
        Dim dblMV As Double
        Dim temp, i As Integer

        For temp = 0 To 1800
            If temp <= 630.615 Then arrCoef = arrLow Else arrCoef = arrHigh
            dblMV = 0
            For i = UBound(arrCoef) To 0 Step -1
                dblMV = dblMV * temp + arrCoef(i)
            Next
            TypeB(temp) = dblMV.ToString("0.000", Globalization.CultureInfo.InvariantCulture)
        Next

        With GridT1
            .RowCount = 1801
            For temp = 0 To UBound(TypeB)
                .Rows(temp).Cells(0).Value = temp
                .Rows(temp).Cells(1).Value = GetFahrenheit(temp)
                .Rows(temp).Cells(2).Value = TypeB(temp)
                .Rows(temp).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Rows(temp).Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Rows(temp).Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next
        End With
    End Sub
End Class
