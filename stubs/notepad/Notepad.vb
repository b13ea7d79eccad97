' Stand-in for Notepad, the Windows text viewer, which this machine does not have. The
' application starts it as Process.Start("notepad.exe", path) to show an input or output file;
' it shows the file's text, read-only, in a window titled with the file name.
Imports System.Drawing
Imports System.Windows.Forms

Module Notepad

    <STAThread>
    Sub Main(args As String())
        ' The path comes unquoted, so a path with spaces arrives as several arguments.
        Dim fileName = String.Join(" ", args)
        Dim viewer As New Form With {.Text = Path.GetFileName(fileName) & " - Notepad", .Width = 800, .Height = 600}
        Dim text As New TextBox With {
            .Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill,
            .Font = New Font(FontFamily.GenericMonospace, 9),
            .Text = If(File.Exists(fileName), File.ReadAllText(fileName), "Cannot find the " & fileName & " file.")}
        viewer.Controls.Add(text)
        AddHandler viewer.Shown, Sub() text.Select(0, 0)
        Application.Run(viewer)
    End Sub

End Module
