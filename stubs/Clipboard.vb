''' <summary>
''' Stand-in for the desktop clipboard calls that FrmMente makes, built into the program on
''' non-Windows builds only: Mono's X11 clipboard carries no images, so these hand on to Debian's
''' xclip. It shadows System.Windows.Forms.Clipboard inside the program's namespace.
''' </summary>
Friend Class Clipboard
    ''' <summary>Empties the X clipboard.</summary>
    Shared Sub Clear()
        Using xclip As Diagnostics.Process = Diagnostics.Process.Start(New ProcessStartInfo("xclip", "-selection clipboard -i /dev/null") With {.UseShellExecute = False})
            xclip.WaitForExit()
        End Using
    End Sub

    ''' <summary>
    ''' Offers as a Bitmap the image/png that another program put on the X clipboard; the data
    ''' object is empty when there is none.
    ''' </summary>
    Shared Function GetDataObject() As IDataObject
        Dim png As New IO.MemoryStream
        Using xclip As Diagnostics.Process = Diagnostics.Process.Start(New ProcessStartInfo("xclip", "-selection clipboard -t image/png -o") With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            xclip.StandardOutput.BaseStream.CopyTo(png)
            xclip.WaitForExit()
            If xclip.ExitCode <> 0 OrElse png.Length = 0 Then Return New DataObject()
        End Using
        Return New DataObject(DataFormats.Bitmap, New Bitmap(png))
    End Function
End Class
