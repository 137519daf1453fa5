''' <summary>
''' Tests a variable's current text value against a condition. Numeric text is compared as an
''' integer using any of the six comparisons. Other text supports only equals and not-equals, which
''' ignore case unless caseSensitiveWhenComparingStrings is set.
''' </summary>
Public Class TriggerCondition
    Public Property variable As String = ""
    Public Property condition As varComparisons = varComparisons.EqualsTo
    Public Property myValue As String = ""
    Public Property caseSensitiveWhenComparingStrings As Boolean = False

    Public Shared Function testVariable(ByVal td As TriggerCondition, ByVal tv As String) As Boolean
        Dim res As Boolean = False
        ' CInt rounds, so "2.5" becomes 2, and numeric text outside the Integer range throws.
        If (IsNumeric(tv)) Then
            res = testNumericValue(td, CInt(tv))
        Else
            res = testStringValue(td, tv)
        End If

        Return res
    End Function


    Public Shared Function testNumericValue(ByVal td As TriggerCondition, ByVal tv As Integer) As Boolean
        Dim res As Boolean = False
        ' A non-numeric myValue makes CInt throw; for example, tv "5" with myValue "abc".
        Dim targetValue As Integer = CInt(td.myValue)

        Select Case td.condition
            Case Is = varComparisons.EqualsTo : If tv = targetValue Then res = True
            Case Is = varComparisons.NotEqualsTo : If tv <> targetValue Then res = True
            Case Is = varComparisons.HigherThan : If tv > targetValue Then res = True
            Case Is = varComparisons.HigherThanOrEqualsTo : If tv >= targetValue Then res = True
            Case Is = varComparisons.LowerThan : If tv < targetValue Then res = True
            Case Is = varComparisons.LowerThanOrEqualsTo : If tv <= targetValue Then res = True
        End Select

        Return res
    End Function

    Public Shared Function testStringValue(ByVal td As TriggerCondition, ByVal tv As String) As Boolean
        Dim res As Boolean = False

        Dim targetValue As String = td.myValue

        ' Ordering comparisons such as HigherThan always give False for text. A Nothing tv throws
        ' on ToUpper when the comparison ignores case.
        Select Case td.condition
            Case Is = varComparisons.EqualsTo
                If td.caseSensitiveWhenComparingStrings Then
                    If tv = targetValue Then res = True
                Else
                    If tv.ToUpper = targetValue.ToUpper Then res = True
                End If

            Case Is = varComparisons.NotEqualsTo
                If td.caseSensitiveWhenComparingStrings Then
                    If tv <> targetValue Then res = True
                Else
                    If tv.ToUpper <> targetValue.ToUpper Then res = True
                End If

        End Select

        Return res
    End Function

End Class
