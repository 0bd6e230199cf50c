' Turns an Inno language name, or one of its two-letter short codes, into a .NET CultureInfo. The
' public function first rewrites any known short code to its full lowercase name. It then returns
' fixed region cultures for Brazilian Portuguese and the two Chinese variants. Any other name goes
' to a private search of the neutral cultures by English name, and that search returns Nothing
' when nothing matches.
Imports System.Globalization

Public Class InnoLangConverter

    ''' <summary>
    ''' Converts Inno's language names to netframework notation, which is useful when creating resx localisations.
    ''' </summary>
    Public Shared Function ConvertLanguageNameToCultureInfo(ByVal innoLanguage As String) As CultureInfo

        ' Each check ignores case and replaces the whole value, so the checks that follow see the
        ' full name. No full name here equals a later code, so the order of these lines does not
        ' matter; for example, "DE" becomes "german". Input of Nothing throws on ToLower.
        If (innoLanguage.ToLower.Equals("en")) Then innoLanguage = "english"
        If (innoLanguage.ToLower.Equals("de")) Then innoLanguage = "german"
        If (innoLanguage.ToLower.Equals("ru")) Then innoLanguage = "russian"
        If (innoLanguage.ToLower.Equals("bp")) Then innoLanguage = "brazilianportuguese"
        If (innoLanguage.ToLower.Equals("cz")) Then innoLanguage = "czech"
        If (innoLanguage.ToLower.Equals("da")) Then innoLanguage = "danish"
        If (innoLanguage.ToLower.Equals("du")) Then innoLanguage = "dutch"
        If (innoLanguage.ToLower.Equals("fn")) Then innoLanguage = "finnish"
        If (innoLanguage.ToLower.Equals("fr")) Then innoLanguage = "french"
        If (innoLanguage.ToLower.Equals("gr")) Then innoLanguage = "greek"
        If (innoLanguage.ToLower.Equals("hu")) Then innoLanguage = "hungarian"
        If (innoLanguage.ToLower.Equals("it")) Then innoLanguage = "italian"
        If (innoLanguage.ToLower.Equals("jp")) Then innoLanguage = "japanese"
        If (innoLanguage.ToLower.Equals("no")) Then innoLanguage = "norwegian"
        If (innoLanguage.ToLower.Equals("po")) Then innoLanguage = "polish"
        If (innoLanguage.ToLower.Equals("pr")) Then innoLanguage = "portuguese"
        If (innoLanguage.ToLower.Equals("sp")) Then innoLanguage = "spanish"
        If (innoLanguage.ToLower.Equals("ar")) Then innoLanguage = "arabic"
        If (innoLanguage.ToLower.Equals("sw")) Then innoLanguage = "swedish"
        If (innoLanguage.ToLower.Equals("ch")) Then innoLanguage = "chinesesimp"
        If (innoLanguage.ToLower.Equals("hi")) Then innoLanguage = "hindi"
        If (innoLanguage.ToLower.Equals("ko")) Then innoLanguage = "korean"
        If (innoLanguage.ToLower.Equals("ro")) Then innoLanguage = "romanian"
        If (innoLanguage.ToLower.Equals("ct")) Then innoLanguage = "chinesetrad"
        If (innoLanguage.ToLower.Equals("tu")) Then innoLanguage = "turkish"

        ' These three names would never equal a neutral culture's English name, so they return
        ' region cultures before the search.
        If (innoLanguage.ToLower() = "brazilianportuguese") Then
            Return New CultureInfo("pt-BR")
        End If

        If (innoLanguage.ToLower() = "chinesesimp") Then
            'Not sure wether it's Taiwan or mainland China...
            Return New CultureInfo("zh-CN")
        End If
        If (innoLanguage.ToLower() = "chinesetrad") Then
            Return New CultureInfo("zh-TW")
        End If

        'return the netFramework culture
        Return FindNeutralCultureByEnglishLanguageName(innoLanguage)

    End Function

    ''' <summary>
    ''' Walks every neutral culture and compares its English name with the whole argument, ignoring
    ''' case; "german" finds the culture named "German", while "klingon" finds nothing.
    ''' </summary>
    Private Shared Function FindNeutralCultureByEnglishLanguageName(ByVal englishCultureName As String) As CultureInfo
        Dim cultures() As CultureInfo = CultureInfo.GetCultures(CultureTypes.NeutralCultures)

        Dim culture As CultureInfo
        For i As Integer = 0 To cultures.Length - 1
            culture = cultures(i)
            If (culture.EnglishName.ToLower() = englishCultureName.ToLower()) Then
                Return culture
            End If
        Next
        ' Nothing means no match, so callers must check the result before using it.
        Return Nothing

    End Function

End Class
