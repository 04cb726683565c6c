''' <summary>
''' Converts strings and dates to a text form without commas or apostrophes, and back again.
''' </summary>
Public Module StringExtensions
    <Extension>
    Public Function ToCsvFormat(ByVal this As String) As String
        ' Ampersands are escaped first, or the ampersand of each new entity would be escaped
        ' again.
        Return this.Replace("&", "&amp;").Replace("'", "&apos;").Replace(",", "&comma;")
    End Function

    ''' <summary>
    ''' Writes year-month-day-hour-minute, the five numbers that GetCsvFormatDate reads back.
    ''' </summary>
    <Extension>
    Public Function ToCsvFormat(ByVal this As Date) As String
        Return String.Format("{0}-{1}-{2}-{3}-{4}", this.Year, this.Month, this.Day, this.Hour, this.Minute)
    End Function

    <Extension>
    Public Function FromCsvFormat(ByVal this As String) As String
        ' Ampersand is decoded last, so "&amp;comma;" becomes the text "&comma;" rather than a
        ' comma.
        Return this.Trim("'"c).Replace("&apos;", "'").Replace("&comma;", ",").Replace("&amp;", "&")
    End Function

    <Extension>
    Public Function GetCsvFormatDate(ByVal this As String) As Date
        Dim dateparts = this.Split("-"c)
        ' Seconds are always zero because only minutes are stored; fewer than five parts, or a
        ' non-numeric part, throws.
        Return New Date(CInt(dateparts(0)), CInt(dateparts(1)), CInt(dateparts(2)), CInt(dateparts(3)), CInt(dateparts(4)), 0)
    End Function

End Module
