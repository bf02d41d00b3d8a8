''' <summary>
''' Runs both grid current methods through the form and compares the results with values worked by
''' hand. Each test fills the form with the FormDriver entry helpers, then presses a calculate
''' button through Click. Click returns the texts of any message boxes, so an empty list means every
''' input check passed. The calculation fills the results tab GCTBC at index 2, the summary grid
''' Show_DGV and the RS labels.
''' </summary>
Public Class CalculationTests
    Inherits FormDriver

    <Fact>
    Public Sub Method1GridCurrentIsIrTimesZeLessZmOverRgPlusZe()
        EnterMethod1("P1")
        Assert.Empty(Click(Form.Calculate_Button_1))
        ' Ig = Ir (Ze - Zm) / (Rg + Ze) = (1000+500j)(1.5+0.5j)/(3+1j) = 500+250j; Ie = 500+250j.
        Assert.Equal(2, Form.GCTBC.SelectedIndex)
        ' GCM is the magnitude sqrt(500² + 250²) = 559.0170, and GCPA is the angle atan(250/500) =
        ' 26.5651 degrees, each shown to four places.
        Assert.Equal({"500.0000", "250.0000", "559.0170", "26.5651"}, {Form.GCR.Text, Form.GCI.Text, Form.GCM.Text, Form.GCPA.Text})
        ' Column 2 is |Ir| = sqrt(1000² + 500²) = 1118.0340 and column 3 is |Ig|. With one line,
        ' the TOTAL row repeats them.
        Assert.Equal({"Line A", "1118.0340", "559.0170"}, {Form.Show_DGV.Rows(0).Cells(1).Value, Form.Show_DGV.Rows(0).Cells(2).Value, Form.Show_DGV.Rows(0).Cells(3).Value})
        Assert.Equal({"TOTAL", "1118.0340", "559.0170"}, {Form.Show_DGV.Rows(1).Cells(1).Value, Form.Show_DGV.Rows(1).Cells(2).Value, Form.Show_DGV.Rows(1).Cells(3).Value})
        ' RS3 is |Ig| over |Ir| as a percentage, 559.017 / 1118.034 = 50.00%, and RS2 is |Ig| in
        ' amperes to two places.
        Assert.Equal({"50.00 %", "559.02 A", "50.00%"}, {Form.RS1.Text, Form.RS2.Text, Form.RS3.Text})
    End Sub

    <Fact>
    Public Sub Method2GridCurrentFromLineGeometry()
        EnterMethod2("P2")
        Assert.Empty(Click(Form.Calculate_Button_2))
        ' De = 658.368 sqrt(100/50); Zg = 0.5 + 0.000987*50 + j 0.0028938*50 log10(De/0.01);
        ' Zs = 0.3 Zg; Ze = Zs/2 + sqrt(10 Zs) = 1.5593+0.8380j; Zgm = 0.04935 + j 0.14469 log10(De/10);
        ' Zm = Zgm Ze/Zg = 0.3179+0.4679j; Ig = 1000 (Ze - Zm)/(1 + Ze) = 480.863-12.842j.
        Assert.Equal(480.863, CDbl(Form.GCR.Text), 1)
        Assert.Equal(-12.842, CDbl(Form.GCI.Text), 1)
        ' The magnitude is sqrt(480.863² + 12.842²) = 481.035, and the angle is atan(-12.842 /
        ' 480.863) = -1.53 degrees. The last argument of Assert.Equal is the number of decimal
        ' places compared.
        Assert.Equal(481.035, CDbl(Form.GCM.Text), 1)
        Assert.Equal(-1.53, CDbl(Form.GCPA.Text), 2)
        ' The calculation writes its working values back into the line grid: column 17 holds Re Ze
        ' and column 22 holds Im Zm.
        Assert.Equal(1.5593, CDbl(Form.LDGV1.Rows(0).Cells(17).Value), 3)
        Assert.Equal(0.4679, CDbl(Form.LDGV1.Rows(0).Cells(22).Value), 3)
        Assert.Equal("TOTAL", Form.Show_DGV.Rows(1).Cells(1).Value)
        Assert.Equal("48.10%", Form.RS3.Text)
    End Sub

    <Fact>
    Public Sub ChoosingResultsTabComputesAgain()
        EnterMethod1("P1")
        ' Choosing the results tab runs the calculation by itself, with no button press.
        Form.GCTBC.SelectedIndex = 2
        Assert.Equal("500.0000", Form.GCR.Text)
    End Sub
End Class
