' Escapes a string for a URL: ampersands become %26, then the result is path-encoded.
Imports System.Web

Friend Class webUtils

    Friend Function EncodeURL(ByVal term As String) As String
        Dim term2 As String = ""
        ' Done by hand first, because UrlPathEncode leaves "&" unescaped; a null term throws here.
        term2 = term.Replace("&", "%26")
        term2 = Web.HttpUtility.UrlPathEncode(term2)
        Return term2
    End Function
End Class
