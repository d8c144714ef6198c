' Stands in for XpStyles (XpStyles.dll), a helper that gives a program the Windows XP visual style.
Namespace XpStyles

    Public Class Create

        ' Writes <exe>.manifest (common controls v6) when it is missing; True when it was just written.
        Public Function WriteManifestIfMissing(exePath As String) As Boolean
            Dim file = exePath & ".manifest"
            If IO.File.Exists(file) Then Return False
            IO.File.WriteAllText(file,
                "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>" & vbCrLf &
                "<assembly xmlns=""urn:schemas-microsoft-com:asm.v1"" manifestVersion=""1.0"">" & vbCrLf &
                "  <assemblyIdentity version=""1.0.0.0"" processorArchitecture=""*"" name=""" & IO.Path.GetFileNameWithoutExtension(exePath) & """ type=""win32""/>" & vbCrLf &
                "  <dependency><dependentAssembly>" & vbCrLf &
                "    <assemblyIdentity type=""win32"" name=""Microsoft.Windows.Common-Controls"" version=""6.0.0.0"" processorArchitecture=""*"" publicKeyToken=""6595b64144ccf1df"" language=""*""/>" & vbCrLf &
                "  </dependentAssembly></dependency>" & vbCrLf &
                "</assembly>" & vbCrLf)
            Return True
        End Function

        ' Puts the button-like controls of ctrl's tree into FlatStyle.System.
        Public Sub SetControlsToFlatStyle(unused As Control, ctrl As Control, flag As Boolean)
            For Each c As Control In ctrl.Controls
                If TypeOf c Is ButtonBase OrElse TypeOf c Is GroupBox OrElse TypeOf c Is Label Then CObj(c).FlatStyle = FlatStyle.System
                SetControlsToFlatStyle(unused, c, flag)
            Next
        End Sub

    End Class

End Namespace
