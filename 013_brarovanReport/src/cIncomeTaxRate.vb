''' <summary>
''' Computes income tax for an amount by looking up a rate and deduction for the given year's
''' bracket. The tax is the amount times the rate, minus the deduction. getIncomeTax stores the year
''' and amount in the class properties and calls getValue. getValue picks one year's rate function
''' by the stored year. That function overwrites taxRate and DeductMoney, which the final formula
''' then reads. Those values stay on the instance after the call, so taxRate and DeductMoney
''' describe the most recent calculation.
''' </summary>
Class cIncomeTaxRate


    Friend Property inputYear As Integer = 2014
    Friend Property inputMoney As Double = 0
    ''' <summary>
    ''' Single, so the final formula passes it through Decimal to avoid float noise such as 0.15
    ''' becoming 0.1500000059.
    ''' </summary>
    Friend Property taxRate As Single = 0
    Friend Property DeductMoney As Double = 0


    '//iYear 2019-01-16
    Friend Function getIncomeTax(ByVal iYear As Integer, ByVal dMoney As Double) As Double
        Me.inputYear = iYear
        Me.inputMoney = dMoney
        ' Must run after both inputs are stored, because the rate functions read inputMoney and
        ' write taxRate and DeductMoney. Its Boolean result is ignored.
        Call getValue()

        ' CDec rounds the Single rate to at most seven significant digits, so CDbl yields an exact
        ' 0.15 rather than the widened float. Example for 2014 with 30,000,000: 30,000,000 × 0.15
        ' − 1,080,000 = 3,420,000.
        Return Me.inputMoney * CDbl(CDec(Me.taxRate)) - Me.DeductMoney
    End Function

    Private Function getValue() As Boolean
        Select Case Me.inputYear
            Case Is = 2010
                Return rate2010()
            Case Is = 2011
                Return rate2011()
            Case Is = 2012
                Return rate2012()
            Case Is = 2013
                Return rate2013()
            Case Is = 2014
                Return rate2014()
            Case Is = 2017
                Return rate2017()

            ' Any year without its own table falls back to the 2014 brackets, including 2015,
            ' 2016, years after 2017 and years before 2010.
            Case Else
                Return rate2014()

        End Select

    End Function

    '2017
    Private Function rate2017() As Boolean

        ' Select Case takes the first matching branch, so a boundary such as exactly 12,000,000
        ' lands in the lower bracket even though the next range also includes it. Zero and
        ' negative amounts take the 6% branch, so a negative amount yields negative tax.
        Select Case inputMoney
            Case Is <= 12000000
                Me.taxRate = 0.06
                Me.DeductMoney = 0
            Case 12000000 To 46000000
                Me.taxRate = 0.15
                Me.DeductMoney = 1080000
            Case 46000000 To 88000000
                Me.taxRate = 0.24
                Me.DeductMoney = 5220000
            Case 88000000 To 150000000
                Me.taxRate = 0.35
                Me.DeductMoney = 14900000
            Case 150000000 To 500000000
                Me.taxRate = 0.38
                Me.DeductMoney = 19400000

            ' 2017 adds a 40% bracket above 500,000,000. For example, 600,000,000 × 0.4 −
            ' 29,400,000 = 210,600,000.
            Case Else ' > 500000000
                Me.taxRate = 0.4
                Me.DeductMoney = 29400000
        End Select
        Return True
    End Function


    '2014
    Private Function rate2014() As Boolean

        Select Case inputMoney
            Case Is <= 12000000
                Me.taxRate = 0.06
                Me.DeductMoney = 0
            Case 12000000 To 46000000
                Me.taxRate = 0.15
                Me.DeductMoney = 1080000
            Case 46000000 To 88000000
                Me.taxRate = 0.24
                Me.DeductMoney = 5220000
            Case 88000000 To 150000000
                Me.taxRate = 0.35
                Me.DeductMoney = 14900000
            Case Else ' > 150000000
                Me.taxRate = 0.38
                Me.DeductMoney = 19400000
        End Select
        Return True
    End Function

    '2013
    Private Function rate2013() As Boolean

        Select Case inputMoney
            Case Is <= 12000000
                Me.taxRate = 0.06
                Me.DeductMoney = 0
            Case 12000000 To 46000000
                Me.taxRate = 0.15
                Me.DeductMoney = 1080000
            Case 46000000 To 88000000
                Me.taxRate = 0.24
                Me.DeductMoney = 5220000
            Case 88000000 To 300000000
                Me.taxRate = 0.35
                Me.DeductMoney = 14900000
            ' In 2013 the 35% bracket runs up to 300,000,000, with a larger deduction above it
            ' than in 2014.
            Case Else ' > 300000000
                Me.taxRate = 0.38
                Me.DeductMoney = 23900000
        End Select
        Return True
    End Function

    '2012
    Private Function rate2012() As Boolean

        Select Case inputMoney
            Case Is <= 12000000
                Me.taxRate = 0.06
                Me.DeductMoney = 0
            Case 12000000 To 46000000
                Me.taxRate = 0.15
                Me.DeductMoney = 1080000
            Case 46000000 To 88000000
                Me.taxRate = 0.24
                Me.DeductMoney = 5220000
            Case 88000000 To 300000000
                Me.taxRate = 0.35
                Me.DeductMoney = 14900000
            Case Else ' > 300000000
                Me.taxRate = 0.38
                Me.DeductMoney = 23900000
        End Select
        Return True
    End Function

    '2011
    Private Function rate2011() As Boolean

        Select Case inputMoney
            Case Is <= 12000000
                Me.taxRate = 0.06
                Me.DeductMoney = 0
            Case 12000000 To 46000000
                Me.taxRate = 0.15
                Me.DeductMoney = 1080000
            Case 46000000 To 88000000
                Me.taxRate = 0.24
                Me.DeductMoney = 5220000
            ' 2011 and 2010 stop at 35% for everything above 88,000,000.
            Case Else ' > 88000000
                Me.taxRate = 0.35
                Me.DeductMoney = 14900000
        End Select
        Return True
    End Function

    '2010
    Private Function rate2010() As Boolean

        '2010
        Select Case inputMoney
            Case Is <= 12000000
                Me.taxRate = 0.06
                Me.DeductMoney = 0
            Case 12000000 To 46000000
                Me.taxRate = 0.15
                Me.DeductMoney = 1080000
            Case 46000000 To 88000000
                Me.taxRate = 0.24
                Me.DeductMoney = 5220000
            Case Else ' > 88000000
                Me.taxRate = 0.35
                Me.DeductMoney = 14900000
        End Select
        Return True
    End Function

End Class
