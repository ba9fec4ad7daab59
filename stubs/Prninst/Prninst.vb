' Stands in for prninst.exe, the virtual printer SDK's own installer, which PDSetupSupport's Installer.Commit
' runs from the target folder ("prninst.exe /VERYSILENT /PASSWORD=..."). It is a device's software and
' installs no printer here: it only records the call, appending the time and its arguments to prninst.log
' beside itself.
Imports System.IO

Module Prninst

    Sub Main(ByVal args() As String)
        File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "prninst.log"), Now.ToString("s") & " prninst.exe " & String.Join(" ", args) & Environment.NewLine)
    End Sub

End Module
