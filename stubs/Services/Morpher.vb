' Stand-in for the Morpher word-forms service (http://www.morpher.ru/WebServices/Morpher.asmx) that
' 008 calls. Russian morphology is not rebuilt: it declines regular inanimate nouns by their ending
' (hard or soft consonant masculine, -а/-я feminine, -о/-е neuter), and gives back a word it can't
' decline unchanged in every form.
Imports System.Web.Services

<WebService(Namespace:="http://morpher.ru/webservices/")>
Public Class Morpher
    Inherits WebService

    ' Endings of the six singular cases, then the six plural ones (именительный, родительный,
    ' дательный, винительный, творительный, предложный), after the stem; "=" keeps the word as it is.
    Private Shared ReadOnly Endings As New Dictionary(Of String, String()) From {
        {"", {"=", "а", "у", "=", "ом", "е", "ы", "ов", "ам", "ы", "ами", "ах"}},
        {"ь", {"=", "я", "ю", "=", "ем", "е", "и", "ей", "ям", "и", "ями", "ях"}},
        {"а", {"=", "ы", "е", "у", "ой", "е", "ы", "", "ам", "ы", "ами", "ах"}},
        {"я", {"=", "и", "е", "ю", "ей", "е", "и", "ь", "ям", "и", "ями", "ях"}},
        {"о", {"=", "а", "у", "=", "ом", "е", "а", "", "ам", "а", "ами", "ах"}},
        {"е", {"=", "я", "ю", "=", "ем", "е", "я", "ей", "ям", "я", "ями", "ях"}}}

    ' The twelve forms of s, or s twelve times when it can't be declined.
    Private Shared Function Forms(ByVal s As String) As String()
        Dim word As String = If(s, "").Trim()
        Dim last As String = If(word.Length < 2, "?", word.Substring(word.Length - 1).ToLowerInvariant())
        Dim ending As String = If("бвгджзклмнпрстфхцчшщ".Contains(last), "", last)
        If word.Length < 2 OrElse Not Endings.ContainsKey(ending) Then Return Enumerable.Repeat(s, 12).ToArray()
        Dim stem As String = word.Substring(0, word.Length - ending.Length)
        Dim before As Char = Char.ToLowerInvariant(stem(stem.Length - 1))
        Return Endings(ending).Select(Function(e) If(e = "=", word, stem & Spelled(before, e))).ToArray()
    End Function

    ' The spelling rules: и, not ы, after г, к, х and the hushing consonants; ей, not ов, after the
    ' hushing ones.
    Private Shared Function Spelled(ByVal before As Char, ByVal ending As String) As String
        If ending = "ы" AndAlso "гкхжшчщ".Contains(before) Then Return "и"
        If ending = "ов" AndAlso "жшчщ".Contains(before) Then Return "ей"
        Return ending
    End Function

    <WebMethod()>
    Public Function GetForms(ByVal s As String) As String()
        Return Forms(s).Take(6).ToArray()
    End Function

    <WebMethod()>
    Public Function GetAll5(ByVal s As String) As String()
        Return Forms(s)
    End Function

    ' n and s in the form that agrees with it: 1 рубль, 2 рубля, 5 рублей, 11 рублей, 21 рубль.
    <WebMethod()>
    Public Function Soglasovat(ByVal n As UInteger, ByVal s As String) As String
        Dim all As String() = Forms(s)
        Dim form As String = If(n Mod 100 >= 11 AndAlso n Mod 100 <= 14, all(7),
                             If(n Mod 10 = 1, all(0), If(n Mod 10 >= 2 AndAlso n Mod 10 <= 4, all(1), all(7))))
        Return n & " " & form
    End Function
End Class
