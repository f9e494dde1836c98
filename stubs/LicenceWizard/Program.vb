' Stand-in for the licence activation wizard DrataTro_QLM.exe: activation is not available here, so it
' always refuses. It writes nothing to the registry, shows no window and never waits for input.
Namespace LicenceWizard
    Module Program
        Function Main() As Integer
            Console.WriteLine("DrataTro_QLM: licence activation is not available; the product stays unactivated.")
            Return 1
        End Function
    End Module
End Namespace
