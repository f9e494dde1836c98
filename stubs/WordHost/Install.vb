' The installer stand-in of the Word host: does what the product's installer does on Windows.

Namespace WordHost
    Public Module Installer
        ''' <summary>
        ''' Copies the shipped MASTER data to the product's folder under Program Files (x86), puts the licence wizard
        ''' in its folder, and writes the registry values the add-in reads: the user's templates folder, the masters'
        ''' folder and the wizard's folder. Creates the user's Desktop folder where it is missing (Windows always has
        ''' one; the add-in writes reports there).
        ''' </summary>
        Public Sub Install(ByVal masterSource As String)
            Dim pf As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
            Dim product As String = IO.Path.Combine(pf & "/", "CyvoZa/Scripter/5.0/")
            Dim wizard As String = IO.Path.Combine(pf & "/", "CyvoZa/DrataTro/5.0/")
            Dim templates As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Templates/")
            Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            CopyTree(masterSource, product & "MASTER")
            IO.Directory.CreateDirectory(wizard)
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DrataTro_QLM.exe"), wizard & "DrataTro_QLM.exe", True)
            IO.Directory.CreateDirectory(templates)
            IO.Directory.CreateDirectory(desktop)
            Registry.SetValue("HKEY_CURRENT_USER\Software\CyvoZa", "zUserTemplates", templates)
            Registry.SetValue("HKEY_CURRENT_USER\Software\CyvoZa\Scripter\5.0", "DORLETOR_MasterPath", product)
            Registry.SetValue("HKEY_CURRENT_USER\Software\CyvoZa\DrataTro\5.0", "GCL_OnlinePath", wizard)
            Console.WriteLine("Installed to " & product)
        End Sub

        Private Sub CopyTree(ByVal source As String, ByVal target As String)
            IO.Directory.CreateDirectory(target)
            For Each f In IO.Directory.GetFiles(source)
                IO.File.Copy(f, IO.Path.Combine(target, IO.Path.GetFileName(f)), True)
            Next
            For Each d In IO.Directory.GetDirectories(source)
                CopyTree(d, IO.Path.Combine(target, IO.Path.GetFileName(d)))
            Next
        End Sub
    End Module
End Namespace
