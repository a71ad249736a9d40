''' <summary>
''' Dim fields in a Structure are public; the date is held as text, not a Date.
''' </summary>
Public Structure CoverLetterStruct
    Dim vDate As String
    Dim Dear As String
End Structure

''' <summary>
''' Values run implicitly from 0 (Monthly) to 5 (Pending), so an unassigned variable reads as
''' Monthly.
''' </summary>
Public Enum EnumFilingType
    Monthly
    QuarterlyWithoutPrepayment
    QuarterlyWithPrepayment
    FiscalYearEndedJune30
    CalendarYear
    Pending
End Enum

''' <summary>
''' Quantities are strings, so callers must parse them before any arithmetic.
''' </summary>
Public Structure FuelSellerStruct
    Dim NameSeller As String
    Dim Account As String
    Dim P_Fuel As String
    Dim P_Diesel As String
    Dim P_Aircraft As String
    Dim S_Fuel As String
    Dim S_Diesel As String
    Dim S_Aircraft As String
End Structure


Public Structure SchAStruct
    Dim LocalCode As String
    Dim Col5 As String
    Dim ColA6A7 As String
End Structure

Public Structure SchBStruct
    Dim CODE As String
    Dim Amount As String
End Structure

Public Structure SchCStruct
    Dim SubOutlet As String
    Dim LocationAddress As String
    Dim CityCode As String
    Dim LocalCode As String
    Dim DistrictCode As String
    Dim Amount As String
End Structure
