' Stand-in for eXtreme's own updater, UpdateExtreme.exe, which can't be had here. It is the update
' file that the local update server hands out. Run from FileUpdate\, it reads the feed
' UpdateExtreme.xml that was downloaded beside it, takes the newest entry whose Header names this
' file, writes that version into UpdateExtreme.log in the program's folder (the parent of
' FileUpdate) and exits. It changes no files of the program.
Imports System.IO
Imports System.Xml

Module UpdateExtreme

    Sub Main()
        ' The program starts it by a path written with backslashes.
        Dim self As String = Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar)
        Dim here As String = Path.GetDirectoryName(self)
        Dim doc As New XmlDocument()
        doc.Load(Path.Combine(here, "UpdateExtreme.xml"))

        Dim fileName As String = Path.GetFileName(self)
        Dim version As XmlNode = doc.SelectSingleNode("(/Update/*/Header[File='" & fileName & "'])[last()]/Version")
        If version Is Nothing Then
            Throw New InvalidDataException("UpdateExtreme.xml has no entry for " & fileName)
        End If

        Dim log As String = Path.Combine(Path.GetDirectoryName(here), "UpdateExtreme.log")
        File.AppendAllText(log, Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " applied " & version.InnerText & Environment.NewLine)
    End Sub

End Module
