''' <summary>
''' Checks two groups of module functions. The first is parse, which evaluates an arithmetic string
''' with operator precedence and brackets. The second is the pair of converters between
''' feet-and-inch text, with fractions or millimetres, and a decimal count of inches rounded to a
''' given denominator.
''' </summary>
Public Class EvalTests

    <Fact>
    Public Sub ParseFollowsPrecedenceAndBrackets()
        Assert.Equal(14.0, parse("2+3*4"))
        Assert.Equal(8.0, parse("10-4/2"))
        Assert.Equal(14.0, parse("2*(3+4)"))
        Assert.Equal(21.0, parse("((1+2)*(3+4))"))
    End Sub

    <Fact>
    Public Sub SignsAndExponentsStayWithTheirOperands()
        Assert.Equal(13.0, parse("10-(2-5)"))
        Assert.Equal(10.0, parse("10 - 0"))
        ' Str writes large results with an uppercase exponent letter.
        Assert.Equal(2.0E+15, parse("1E+15 * 2"))
    End Sub

    <Fact>
    Public Sub UnmatchedBracketGivesZero()
        Assert.Equal(0.0, parse("(2+3"))
    End Sub

    <Fact>
    Public Sub FeetInchesFractionsAndMillimetresBecomeInches()
        Assert.Equal(66.5, fncConvertFeetAndInchesToDecimal("5'-6""1/2"))
        Assert.Equal(60.0, fncConvertFeetAndInchesToDecimal("5'-"))
        Assert.Equal(3.0, fncConvertFeetAndInchesToDecimal("3"""))
        ' 254 mm divided by 25.4 gives 10 inches.
        Assert.Equal(10.0, fncConvertFeetAndInchesToDecimal("254mm"))
        Assert.Equal(0.5, fncConvertFeetAndInchesToDecimal("6""", True))
    End Sub

    <Fact>
    Public Sub InchesAreShownAsFeetInchesAndAReducedFraction()
        Assert.Equal("5'-6""1/2", fncConvertDecimalToFeetAndInches(66.5, 64))
        Assert.Equal("12""", fncConvertDecimalToFeetAndInches(12))
        Assert.Equal("-2'-6""", fncConvertDecimalToFeetAndInches(-30))
        ' 1/3 times 8 is 2.67, which rounds to 3/8.
        Assert.Equal("0""3/8", fncConvertDecimalToFeetAndInches(1 / 3, 8))
        ' 0.999 times 64 rounds to 64/64, which carries into one whole inch.
        Assert.Equal("1""", fncConvertDecimalToFeetAndInches(0.999, 64))
        ' True marks the input as feet: 2.5 feet is 30 inches.
        Assert.Equal("2'-6""", fncConvertDecimalToFeetAndInches(2.5, 16, True))
        ' Text that is not a number gives Nothing.
        Assert.Null(fncConvertDecimalToFeetAndInches("abc"))
    End Sub

End Class
