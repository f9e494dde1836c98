Imports System.Runtime.InteropServices

Namespace brariVel
''' <summary>
''' What the add-in hands to macros through COMAddIns("...").Object: the handout builder and the field update,
''' behind the same first-click step as the ribbon.
''' </summary>
<ComVisible(True)>
<InterfaceType(ComInterfaceType.InterfaceIsDual)>
Public Interface IAddInUtilities
    Sub CreateHandout()
    Sub UpdateAllFields()
End Interface

<ComVisible(True)>
<ClassInterface(ClassInterfaceType.None)>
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
