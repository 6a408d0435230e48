' Shared helpers for date strings, image scaling and centering, path splitting, and building
' delimited strings. The image helpers are meant to be used together: GetScaledRectangle works out
' a size that fits the destination, and GetCenteredImage then draws the image at that size in the
' middle of a white bitmap.
Imports System.Globalization
Public Module _Shared
    Const Slash As String = "/"

    ''' <summary>
    ''' CDate parses using the current culture. The parts are joined without zero padding, so month
    ''' 3 and day 9 give "3/9/" followed by the year.
    ''' </summary>
    Public Function GetAmericanDate(ByVal strDate As String) As String
        Dim dat As Date
        dat = CDate(strDate)

        Return dat.Month & Slash & dat.Day & Slash & dat.Year
    End Function

    ''' <summary>
    ''' Scales in two passes and returns a rectangle located at 0,0. For example, a 400x200 source
    ''' and a 100x100 destination give differences of 300 and 100, so the factor is 400/100=4 and
    ''' the maximum size is 100x50.
    ''' </summary>
    Public Function GetScaledRectangle(ByVal SourceRectangle As Rectangle, ByVal DestinationRectangle As Rectangle) As Rectangle
        Dim scalingfactor As Double
        Dim ImageWidth, ImageHeight As Integer
        Dim scaledRectangle As New Rectangle
        Dim MaxScaledRect As New Rectangle
        ImageWidth = SourceRectangle.Width - DestinationRectangle.Width
        ImageHeight = SourceRectangle.Height - DestinationRectangle.Height
        If ImageWidth > ImageHeight Then
            scalingfactor = SourceRectangle.Width / DestinationRectangle.Width
        Else
            scalingfactor = SourceRectangle.Height / DestinationRectangle.Height
        End If
        MaxScaledRect.Width = SourceRectangle.Width / scalingfactor
        MaxScaledRect.Height = SourceRectangle.Height / scalingfactor

        'first check and shrink for width
        ImageWidth = MaxScaledRect.Width - DestinationRectangle.Width
        'then for height 
        ImageHeight = MaxScaledRect.Height - DestinationRectangle.Height
        ' The second pass compares against the destination again so the result fits both
        ' dimensions. In the example the differences are 0 and -50, so the factor is 100/100=1 and
        ' the result stays 100x50.
        If ImageWidth > ImageHeight Then
            'if width is to be shrunk more then shrink for that and proportionately for height
            scalingfactor = MaxScaledRect.Width / DestinationRectangle.Width
        Else
            'if height is to be shrunk more then shrink for that and proportionately for width
            scalingfactor = MaxScaledRect.Height / DestinationRectangle.Height
        End If
        ' Rectangle sizes are integers, so each quotient is rounded when it is assigned.
        scaledRectangle.Width = MaxScaledRect.Width / scalingfactor
        scaledRectangle.Height = MaxScaledRect.Height / scalingfactor

        Return scaledRectangle
    End Function

    ''' <summary>
    ''' ChildRectangle is passed by value, so setting its position here leaves the caller's
    ''' rectangle unchanged. The caller owns the returned bitmap.
    ''' </summary>
    Public Function GetCenteredImage(ByVal Image As Image, ByVal ParentRectangle As Rectangle, ByVal ChildRectangle As Rectangle, _
                                    ByVal GraphicsInterpolationMode As System.Drawing.Drawing2D.InterpolationMode, _
                                    ByVal GraphicsUnit As System.Drawing.GraphicsUnit, ByVal xPadding As Integer, ByVal yPadding As Integer) As Image
        Dim MainImage As New Bitmap(ParentRectangle.Width, ParentRectangle.Height)
        Dim objGraphics As Graphics
        objGraphics = Graphics.FromImage(MainImage)
        objGraphics.PageUnit = GraphicsUnit
        objGraphics.InterpolationMode = GraphicsInterpolationMode

        'Center this scaled Rectangle to the source image
        ChildRectangle.X = (ParentRectangle.Width - ChildRectangle.Width) / 2
        ' For example, a parent 200 wide and a child 100 wide give X=50. Odd differences produce a
        ' half value, which is rounded on assignment.
        ChildRectangle.Y = (ParentRectangle.Height - ChildRectangle.Height) / 2

        Dim WhiteColor As New SolidBrush(Color.White)
        objGraphics.FillRectangle(WhiteColor, ParentRectangle)
        objGraphics.DrawImage(Image, ChildRectangle)
        WhiteColor.Dispose()
        objGraphics.Dispose()
        Return MainImage
    End Function

    ''' <summary>
    ''' Stripping a trailing backslash makes a folder path return its last folder name. If there is
    ''' no backslash, LastIndexOf gives -1 and the whole string is returned.
    ''' </summary>
    Public Function GetFileNameWithExtension(ByVal FullPath As String) As String
        Dim BackSlash As String = "\"
        If FullPath.EndsWith(BackSlash) Then
            'Get rid of the last Back Slash.
            FullPath = FullPath.Remove(FullPath.Length - 1, 1)
        End If
        Return FullPath.Substring(FullPath.LastIndexOf(BackSlash) + 1)
    End Function

    Public Function GetFileNameOnly(ByVal FullPath As String) As String
        Dim dot As String = "."
        Dim BackSlash As String = "\"
        If FullPath.EndsWith(BackSlash) Then
            'Get rid of the last Back Slash.
            FullPath = FullPath.Remove(FullPath.Length - 1, 1)
        End If
        Dim DotLastIndex As Integer = FullPath.LastIndexOf(dot)
        Dim BackSlashLastIndex As Integer = FullPath.LastIndexOf(BackSlash)
        ' A dot that is missing or comes before the last backslash belongs to a folder, so the
        ' name runs to the end. For example, "C:\dir.x\file" has its dot at 6 and backslash at 8,
        ' giving "file".
        If DotLastIndex <= BackSlashLastIndex Then DotLastIndex = FullPath.Length
        Return FullPath.Substring(BackSlashLastIndex + 1, DotLastIndex - BackSlashLastIndex - 1)
    End Function

    ''' <summary>
    ''' The input is cut to 90 characters, and anything from the last "@@@" onward is dropped, so
    ''' repeated calls replace the stamp instead of stacking it. A "@@@" found at index 0 is kept.
    ''' </summary>
    Public Function AddDateAndTimeToString(ByVal strString As String) As String
        If strString.Length > 90 Then strString = strString.Substring(0, 90)
        Dim IndexOfDelimeter As Integer
        IndexOfDelimeter = strString.LastIndexOf("@@@")

        If IndexOfDelimeter > 0 Then

            strString = strString.Substring(0, IndexOfDelimeter)
        End If

        Dim dateseparator, timeseparator As String
        dateseparator = DateTimeFormatInfo.CurrentInfo.DateSeparator
        timeseparator = DateTimeFormatInfo.CurrentInfo.TimeSeparator

        Dim datestring As String
        ' Now.ToString follows the current culture. The date and time separators become "-" and
        ' spaces become "_".
        datestring = Now.ToString().Replace(dateseparator, "-").Replace(" ", "_").Replace(timeseparator, "-")

        Return strString & "@@@" & datestring
    End Function

    'Make the delimeted string with the values and their descriptions.
    Public Function MakeSearatedString(ByVal str() As String, ByVal description() As String, _
                           ByVal dessep As String, ByVal delimeter As String) As String

        ' VB treats Nothing as equal to "", so a missing separator also gets the default.
        ' Description must have at least as many elements as str.
        If (delimeter = "") Then delimeter = " - "
        If (dessep = "") Then dessep = " : "
        Dim i As Integer
        Dim ReturnString As String = ""
        ' The flag keeps the delimiter only between entries. For example, str {"A","","C"} with
        ' descriptions {"x","",""} gives "x : A - C".
        Dim ReturnStringStarted As Boolean = False
        For i = 0 To str.GetUpperBound(0)
            If (str(i) <> "") Then
                If (Not ReturnStringStarted) Then
                    If (description(i) <> "") Then
                        ReturnString = description(i) + dessep + str(i)
                    Else
                        ReturnString = str(i)
                    End If
                    ReturnStringStarted = True
                Else
                    If (description(i) <> "") Then
                        ReturnString = ReturnString + delimeter + description(i) + dessep + str(i)
                    Else
                        ReturnString = ReturnString + delimeter + str(i)
                    End If
                End If
            End If
        Next
        Return ReturnString
    End Function

End Module
