' Build step of the site (DESIGN.md): writes
' - the blank type-101 Win32 resource that stands in for the pages' lost string resource
'   (spaces only, nothing put in it),
' - PrecompiledApp.config and one bin/NAME.compiled file for each compiled page, master,
'   user control and global.asax in the build, so that Mono serves them as a precompiled site.
' Usage: SiteFiles RESFILE SITEDIR SOURCE.vb...
Imports System.IO
Imports System.Text.RegularExpressions

Module Program
    Const Blank As Integer = 764560

    Sub Main(args As String())
        WriteResource(args(0))
        Dim site = args(1)
        Dim bin = Path.Combine(site, "bin")
        Directory.CreateDirectory(bin)
        File.WriteAllText(Path.Combine(site, "PrecompiledApp.config"), "<precompiledApp version=""2"" updatable=""true""/>" & vbLf)
        For Each old In Directory.GetFiles(bin, "*.compiled")
            File.Delete(old)
        Next
        For Each source In args.Skip(2)
            Dim text = File.ReadAllText(source)
            Dim cls = Regex.Match(text, "Class\s+(\w+_(aspx|master|ascx|asax))\b")
            If Not cls.Success Then Continue For
            Dim vpath = Regex.Match(text, "AppRelativeVirtualPath = ""~(/[^""]+)""")
            If Not vpath.Success AndAlso cls.Groups(2).Value <> "asax" Then Continue For
            Dim virtualPath = If(vpath.Success, vpath.Groups(1).Value, "/global.asax")
            Dim kind = If(vpath.Success, "resultType=""3""", "resultType=""8""")
            Dim flags = If(vpath.Success, "110000", "150000")
            File.WriteAllText(Path.Combine(bin, virtualPath.Substring(1) & ".compiled"),
                "<?xml version=""1.0"" encoding=""utf-8""?>" & vbLf &
                "<preserve " & kind & " virtualPath=""" & virtualPath & """ hash=""1"" filehash=""1"" flags=""" & flags &
                """ assembly=""CRMREPORT"" type=""ASP." & cls.Groups(1).Value & """>" & vbLf &
                "    <filedeps><filedep name=""" & virtualPath & """ /></filedeps>" & vbLf & "</preserve>" & vbLf)
        Next
    End Sub

    Private Sub WriteResource(resFile As String)
        Directory.CreateDirectory(Path.GetDirectoryName(resFile))
        Using w As New BinaryWriter(File.Create(resFile))
            ' The empty first entry.
            w.Write(0) : w.Write(32) : w.Write(&HFFFFUS) : w.Write(0US) : w.Write(&HFFFFUS) : w.Write(0US)
            w.Write(New Byte(15) {})
            ' Type 101, name 101 (Mono looks the resource up by that name), then the blank data.
            w.Write(Blank) : w.Write(32) : w.Write(&HFFFFUS) : w.Write(101US) : w.Write(&HFFFFUS) : w.Write(101US)
            w.Write(0) : w.Write(&H30US) : w.Write(0US) : w.Write(0) : w.Write(0)
            w.Write(Enumerable.Repeat(CByte(32), Blank).ToArray())
        End Using
    End Sub
End Module
