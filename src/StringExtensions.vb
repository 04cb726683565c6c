Public Module StringExtensions
    Public Function ToCsvFormat(ByVal this As String) As String
        Return this.Replace("'", "&apos;").Replace(",", "&comma;")
    End Function


    Public Function FromCsvFormat(ByVal this As String) As String
        ' Trimming before decoding keeps escaped apostrophes at the ends.
        Return this.Trim("'"c).Replace("&apos;", "'").Replace("&comma;", ",")
    End Function

    Public Function GetCsvFormatDate(ByVal this As String) As Date
        Dim dateparts = this.Split("-"c)
        ' Needs five numeric parts, year-month-day-hour-minute; seconds are always zero.
        Return New Date(CInt(dateparts(0)), CInt(dateparts(1)), CInt(dateparts(2)), CInt(dateparts(3)), CInt(dateparts(4)), 0)
    End Function

End Module
