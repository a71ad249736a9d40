''' <summary>
''' Values of the tax rules that the forms use.
''' </summary>
Public Module TaxVariable

    ''' <summary>
    ''' The yearly interest rate on late tax, in percent, by the half-year in which the tax fell
    ''' due: rows of (from date, to date, percent), both dates included. CPdfHeaderFooter takes the
    ''' row holding the day after the due date, and the period's own INTEREST otherwise.
    ''' </summary>
    Public aInterest(,) As Object = { _
        {#1/1/2015#, #6/30/2015#, 7}, _
        {#7/1/2015#, #12/31/2015#, 7}, _
        {#1/1/2016#, #6/30/2016#, 7}}

End Module
