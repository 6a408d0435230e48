''' <summary>
''' Strips Greek accent marks only when the UI culture name starts with "el", and otherwise returns
''' the input unchanged: the seven accented capitals and seven accented small vowels become plain
''' letters, then every capital and small sigma becomes final sigma, so "Σπίτι" comes out as
''' "ςπιτι".
''' </summary>
Public Class cEllinika
    Public Function RemoveTono(ByVal str As String) As String
        If System.Threading.Thread.CurrentThread.CurrentUICulture.Name.StartsWith("el") = False Then
            Return str
        End If
        ''κεφαλαία πρώτα διότι ανάποδα βρίσκει πρώτα το πολυτονο http://el.wikibooks.org/wiki/%CE%A0%CE%AC%CE%B3%CE%B9%CE%B1:%CE%9A%CE%AC%CE%B8%CE%B5_%CE%A7%CE%B1%CF%81%CE%AC%CE%BA%CF%84%CE%B7%CF%81%CE%B1
        str = str.Replace("Ά", "Α")
        str = str.Replace("Έ", "Ε")
        str = str.Replace("Ή", "Η")
        str = str.Replace("Ί", "Ι")
        str = str.Replace("Ό", "Ο")
        str = str.Replace("Ύ", "Υ")
        str = str.Replace("Ώ", "Ω")
        'μικρά μετά
        str = str.Replace("ά", "α")
        str = str.Replace("έ", "ε")
        str = str.Replace("ή", "η")
        str = str.Replace("ί", "ι")
        str = str.Replace("ό", "ο")
        str = str.Replace("ύ", "υ")
        str = str.Replace("ώ", "ω")

        str = str.Replace("Σ", "ς")
        str = str.Replace("σ", "ς")
        Return str
    End Function
End Class
