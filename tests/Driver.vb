Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens Form1 as Main does and drives its Private handlers; makes the sample files.
''' </summary>
Friend Module Driver
    Friend ReadOnly Folder As String = MakeSamples()

    Private Function MakeSamples() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "gartenex-tests")
        Directory.CreateDirectory(dir)
        Using picture As New Bitmap(800, 600)
            picture.Save(Path.Combine(dir, "a.png"), Imaging.ImageFormat.Png)
        End Using
        ' 40x20, white with a red top-left corner, to tell mirroring and rotation apart: m.png with
        ' an alpha channel (32 bpp), m24.png without (24 bpp).
        For Each format As Imaging.PixelFormat In {Imaging.PixelFormat.Format32bppArgb, Imaging.PixelFormat.Format24bppRgb}
            Using picture As New Bitmap(40, 20, format)
                Using paint As Graphics = Graphics.FromImage(picture)
                    paint.Clear(Color.White)
                    paint.FillRectangle(Brushes.Red, 0, 0, 10, 5)
                End Using
                picture.Save(Path.Combine(dir, If(format = Imaging.PixelFormat.Format24bppRgb, "m24.png", "m.png")), Imaging.ImageFormat.Png)
            End Using
        Next
        File.WriteAllText(Path.Combine(dir, "b.txt"), "alpha beta" & vbLf & "alpha")
        File.WriteAllText(Path.Combine(dir, "c.rtf"), "{\rtf1\ansi {\b Bold} text\par}")
        File.WriteAllBytes(Path.Combine(dir, "d.wav"), Text.Encoding.ASCII.GetBytes("RIFF0000WAVEfmt "))
        Return dir
    End Function

    Friend Function Sample(ByVal name As String) As String
        Return Path.Combine(Folder, name)
    End Function

    ''' <summary>Where Form1 saves the chosen language.</summary>
    Friend ReadOnly Settings As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Fenrara\\FileXplorer")

    ''' <summary>
    ''' Form1 as Main creates it, with no language saved, as on a first start, unless keepLanguage;
    ''' without lang.xml beside the program its constructor stops on a message box.
    ''' </summary>
    Friend Function Create(Optional ByVal keepLanguage As Boolean = False) As Form1
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "lang.xml")))
        If Not keepLanguage Then Settings.DeleteValue("UILanguage", False)
        Return New Form1
    End Function

    Friend Function Open(Optional ByVal keepLanguage As Boolean = False) As Form1
        Dim form As Form1 = Create(keepLanguage)
        form.Show()
        Application.DoEvents()
        form.lstFiles.Items.Clear()
        Return form
    End Function

    Friend Function Run(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim method As MethodInfo = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Return method.Invoke(target, args)
    End Function

    Friend Function GetField(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    ''' <summary>An executable script that writes its first argument down in name.seen.</summary>
    Friend Function Recorder(ByVal name As String) As String
        Dim script As String = Sample(name)
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > ""$0.part"" && mv ""$0.part"" ""$0.seen""" & vbLf)
        File.Delete(script & ".seen")
        Shell("chmod +x " & script, AppWinStyle.Hide, True)
        Return script
    End Function

    ''' <summary>What the recorder was handed, once it has run (ten seconds at the most).</summary>
    Friend Function Recorded(ByVal script As String) As String
        For wait As Integer = 1 To 100
            If File.Exists(script & ".seen") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return File.ReadAllText(script & ".seen")
    End Function

    ''' <summary>Types a path in the path box and presses Enter.</summary>
    Friend Sub EnterPath(ByVal form As Form1, ByVal text As String)
        form.txtPath.Text = text
        Run(form, "txtPath_KeyDown", form.txtPath, New KeyEventArgs(Keys.Enter))
    End Sub
End Module
