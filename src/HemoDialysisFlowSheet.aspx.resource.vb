Imports System.IO
Imports System.Text
Imports System.Web.UI

' The page's string resource: the literal markup between its controls, in ASP/HemoDialysisFlowSheet.aspx.txt,
' embedded in App.dll and read by the members that the compiled page class calls.
Partial Public Class Dialysis_HemoDialysisFlowSheet
    Private _stringResource As Byte()

    Protected Shadows Function ReadStringResource() As Object
        Using stream As Stream = GetType(Dialysis_HemoDialysisFlowSheet).Assembly.GetManifestResourceStream("HemoDialysisFlowSheet.aspx.txt"), buffer As New MemoryStream
            stream.CopyTo(buffer)
            Return buffer.ToArray()
        End Using
    End Function

    Protected Shadows Sub SetStringResourcePointer(ByVal stringResourcePointer As Object, ByVal maxResourceOffset As Integer)
        _stringResource = stringResourcePointer
    End Sub

    Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
        Return New LiteralControl(Encoding.ASCII.GetString(_stringResource, offset, size))
    End Function

    Protected Shadows Sub WriteUTF8ResourceString(ByVal output As HtmlTextWriter, ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean)
        output.Write(Encoding.ASCII.GetString(_stringResource, offset, size))
    End Sub
End Class
