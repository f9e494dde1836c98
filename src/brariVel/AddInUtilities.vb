Namespace brariVel
''' <summary>
''' What the add-in hands to macros through COMAddIns("...").Object: the handout builder and the field update,
''' behind the same first-click step as the ribbon.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)>
<System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)>
Public Interface IAddInUtilities
    Sub CreateHandout()
    Sub UpdateAllFields()
End Interface

<System.Runtime.InteropServices.ComVisible(True)>
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)>
Public Class AddInUtilities
    Implements IAddInUtilities

    Public Sub CreateHandout() Implements IAddInUtilities.CreateHandout
        If Ribbon1.JobMayStart() Then Globals.ThisAddIn.DocCreate()
    End Sub

    Public Sub UpdateAllFields() Implements IAddInUtilities.UpdateAllFields
        If Ribbon1.JobMayStart() Then Common.UpdateAllFields()
    End Sub
End Class
End Namespace
