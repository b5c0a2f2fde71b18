''' <summary>
''' Evaluates arithmetic text to a Double by repeatedly rewriting the string. parse collapses
''' bracket groups, innermost first, by passing each inner text to givePrecedence and splicing the
''' number back in. givePrecedence then calls solveFor again and again, each time reducing one
''' operator occurrence, with "!" first, then "^", "/", "*", and the additive signs last. solveFor
''' finds the operands with GetNumFrom and a backward scan, computes through Eval or fact, and
''' returns the rewritten text, or an empty result that tells givePrecedence to stop. Results are
''' put back with Str, so positive values carry a leading space, which the number scans accept.
''' </summary>
Friend Module mdlEval

    Public Function parse(ByVal expr As String) As Double
        Dim temp As Double
        Dim count, tmp, bkt As Double
        Dim strChar As String

        expr = Trim(expr)

        If InStr(expr, "(") <> 0 Then
            count = 1
            ' bkt keeps only the latest "(" seen before the first ")", so the innermost group is
            ' solved first. For example, "2*(3+4)" becomes "2* 7", which later evaluates to 14.
            While InStr(expr, "(")
                'Code for evaluating values inside brackets
                If count > Len(expr) Then GoTo err_parse
                strChar = Mid$(expr, count, 1)
                If strChar = "(" Then
                    bkt = count
                ElseIf strChar = ")" Then
                    ' A ")" with no "(" before it jumps out here, and so does an unclosed "(" that
                    ' drives count past the end; both return temp while it is still 0.
                    If bkt = 0 Then GoTo err_parse
                    tmp = count
                    count = Val(givePrecedence(Mid$(expr, bkt + 1, tmp - bkt - 1)))
                    expr = Left$(expr, bkt - 1) & Str(count) & Right$(expr, Len(expr) - tmp)
                    bkt = 0
                    tmp = 0
                    ' Setting count to 0 lets the increment below restart the scan at position 1
                    ' of the rewritten text.
                    count = 0
                End If
                count = count + 1
            End While
        End If

        If expr <> "" Then
            temp = Val(givePrecedence(expr))
        Else
            ' This branch is reached only for empty input, where count is still 0.
            temp = count
        End If
err_parse:
        parse = temp
    End Function

    ''' <summary>
    ''' Applies one binary operator to two number strings and formats the result with Str; a sign
    ''' outside the five cases leaves the result unassigned.
    ''' </summary>
    Private Function Eval(ByVal temp As String, ByVal sign As String, ByVal prevExpr As String) As String
        Select Case sign
            Case "+"
                Eval = Str(Val(prevExpr) + Val(temp))
            Case "-"
                Eval = Str(Val(prevExpr) - Val(temp))
            Case "*"
                Eval = Str(Val(prevExpr) * Val(temp))
            Case "/"
                Eval = Str(Val(prevExpr) / Val(temp))
            Case "^"
                Eval = Str(Val(prevExpr) ^ Val(temp))
        End Select
    End Function

    ''' <summary>
    ''' Each pass rewrites only the first occurrence of the highest-ranked operator present. The
    ''' loop also stops when solveFor returns empty, as for a lone signed number like "-5", whose
    ''' minus is its own sign.
    ''' </summary>
    Private Function givePrecedence(ByVal expr As String) As String
        Dim temp As String, pos As Integer
        While InStr(expr, "!") <> 0 Or InStr(expr, "*") <> 0 Or _
            InStr(expr, "/") <> 0 Or InStr(expr, "^") <> 0 Or _
                InStr(expr, "+") <> 0 Or InStr(expr, "-") <> 0
            pos = InStr(expr, "!")
            If pos <> 0 Then
                temp = solveFor("!", expr)
            Else
                pos = InStr(expr, "^")
                If pos <> 0 Then
                    temp = solveFor("^", expr)
                Else
                    pos = InStr(expr, "/")
                    If pos <> 0 Then
                        temp = solveFor("/", expr)
                    Else
                        pos = InStr(expr, "*")
                        If pos <> 0 Then
                            temp = solveFor("*", expr)
                        Else
                            pos = InStr(expr, "+")
                            If pos <> 0 Then
                                temp = solveFor("+", expr)
                            Else
                                pos = InStr(expr, "-")
                                If pos <> 0 Then
                                    temp = solveFor("-", expr)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            If temp = "" Then Exit While
            expr = temp
        End While
        givePrecedence = expr
    End Function

    ''' <summary>
    ''' Reads a number starting at Pos: character codes 48 to 58, spaces and dots, plus a leading
    ''' sign while only spaces have been read. On "e" it recurses, so the exponent may carry its own
    ''' sign; from position 1, "1.5e-3*2" gives "1.5E-3". Any other character ends the loop by
    ''' pushing count to the end.
    ''' </summary>
    Private Function GetNumFrom(ByVal Pos As Integer, ByVal expr As String) As String
        If Pos > Len(expr) Then Exit Function
        Dim count As Integer
        Dim tmpchar As String
        Dim num As String
        For count = Pos To Len(expr)
            tmpchar = Mid$(expr, count, 1)
            If Asc(tmpchar) >= 48 And Asc(tmpchar) <= 58 Or _
                tmpchar = " " Or tmpchar = "." Or _
                ((tmpchar = "-" Or tmpchar = "+") And Trim$(num) = "") Then
                num = num & tmpchar
            Else
                If LCase(tmpchar) = "e" Then
                    num = num & "E" & GetNumFrom(count + 1, expr)
                End If
                count = Len(expr)
            End If
        Next count
        GetNumFrom = num
    End Function

    ''' <summary>
    ''' Plus and minus are handled together. The first number is read from the start, and the sign
    ''' of the number after it picks the operator, so "5-3+1" becomes " 2+1" and then " 3", worked
    ''' left to right.
    ''' </summary>
    Private Function solveFor(ByVal sign As String, ByVal expr As String) As String
        Dim tmpchar As String
        Dim count, pos, num1pos As Integer
        Dim num1, num2op As String
        num1pos = 1
        pos = InStr(expr, sign)
        If sign = "+" Or sign = "-" Then
            num1 = GetNumFrom(1, expr)
            ' The whole text is one signed number, so there is nothing left to add or subtract.
            If Len(num1) = Len(expr) Then
                solveFor = ""
                Exit Function
            End If
            num2op = GetNumFrom(Len(num1) + 1, expr)
            If Left$(Trim$(num2op), 1) = "-" Then
                sign = "-"
            Else
                sign = "+"
            End If
            pos = InStr(Len(num1), expr, sign)
            count = pos + Len(GetNumFrom(pos + 1, expr))
            num2op = Eval(GetNumFrom(pos + 1, expr), sign, num1)
            expr = Left$(expr, num1pos - 1) & num2op & Right$(expr, Len(expr) - count)
            solveFor = expr
            Exit Function
        End If
        ' Walks left from the operator to find where the left operand starts. A sign is kept only
        ' after "e", as in "2e-3"; any other sign or character marks the boundary, and num1pos is
        ' set just after it. Setting count to 1 ends the loop.
        For count = pos - 1 To 1 Step -1
            tmpchar = Mid$(expr, count, 1)
            If Asc(tmpchar) >= 48 And Asc(tmpchar) <= 58 Or _
                tmpchar = " " Or tmpchar = "." Or _
                LCase(tmpchar) = "e" Then
                num1 = tmpchar & num1
            ElseIf (tmpchar = "-" Or tmpchar = "+") And count - 1 > 0 Then
                If LCase(Mid$(expr, count - 1, 1)) = "e" Then
                    num1 = tmpchar & num1
                Else
                    num1pos = count + 1
                    count = 1
                End If
            Else
                num1pos = count + 1
                count = 1
            End If
        Next count
        If Trim$(num1) <> "" Then
            If sign = "!" Then
                ' Factorial applies only to whole values; otherwise no result is returned and
                ' givePrecedence stops. For example, "5!" becomes " 120".
                If Int(Val(num1)) = Val(num1) Then
                    expr = Left$(expr, num1pos - 1) & Str(fact(Val(num1))) & Right$(expr, Len(expr) - pos)
                    solveFor = expr
                End If
            Else
                ' count becomes the last position of the right operand, so the splice replaces
                ' everything from num1pos through it. For "2* 7", count is 4 and the result is "
                ' 14".
                count = pos + Len(GetNumFrom(pos + 1, expr))
                num1 = Eval(GetNumFrom(pos + 1, expr), sign, num1)
                expr = Left$(expr, num1pos - 1) & num1 & Right$(expr, Len(expr) - count)
                solveFor = expr
            End If
        Else
            solveFor = ""
        End If
    End Function

    ''' <summary>
    ''' Returns 1 for 0 or any negative input, since the loop body never runs.
    ''' </summary>
    Private Function fact(ByVal num As Integer) As Double
        Dim total As Double
        Dim cnt As Integer
        total = 1
        For cnt = 1 To num
            total = total * cnt
        Next
        fact = total
    End Function

End Module
