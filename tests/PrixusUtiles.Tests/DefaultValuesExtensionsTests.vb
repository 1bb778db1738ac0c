Imports PrixusUtiles

Public Class DefaultValuesExtensionsTests

    <Fact>
    Public Sub ValuesAreSqlLiteralsWhateverTheCulture()
        ' The culture is switched to es-CL for this test only and restored in Finally, so other
        ' tests keep theirs.
        Dim anterior = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-CL")
        Try
            Assert.Equal("1234.50", 1234.5D.F2_FormattedValue())
            ' The "0.00" format rounds -0.125 away from zero, giving -0.13.
            Assert.Equal("-0.13", (-0.125D).F2_FormattedValue())
            Assert.Equal("12.5000", 12.5D.F4_FormattedValue())
            ' Text typed in the Chilean culture, as the forms hold it.
            Assert.Equal("1234.56", "1.234,56".F2_FormattedValue())
        Finally
            Thread.CurrentThread.CurrentCulture = anterior
        End Try
    End Sub

    <Fact>
    Public Sub EmptyOrNonNumericTextIsZero()
        ' "" and "abc" fail both the current and the invariant parse, so they come out as zero.
        Assert.Equal("0.00", "".F2_FormattedValue())
        Assert.Equal("0.00", "abc".F2_FormattedValue())
    End Sub

End Class
