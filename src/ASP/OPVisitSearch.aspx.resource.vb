Imports System.IO
Imports System.Web.Hosting
Imports System.Web.UI

' Under Mono's System.Web, ReadStringResource throws, SetStringResourcePointer does nothing and
' CreateResourceBasedLiteralControl returns Nothing. These three shadow the framework's and take
' the page's static markup from the ASCII file OPVisitSearch.aspx.resource beside this one.
Namespace ASP
Partial Public Class frontdesk_opvisitsearch_aspx
    Private __resourceText As String

    Protected Shadows Function ReadStringResource() As Object
        Return File.ReadAllText(HostingEnvironment.MapPath("~/ASP/OPVisitSearch.aspx.resource"), Text.Encoding.ASCII)
    End Function

    Protected Shadows Sub SetStringResourcePointer(ByVal stringResourcePointer As Object, ByVal maxResourceOffset As Integer)
        __resourceText = CStr(stringResourcePointer)
    End Sub

    Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
        Return New LiteralControl(__resourceText.Substring(offset, size))
    End Function
End Class
End Namespace
