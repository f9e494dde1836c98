' Part of the Word host stand-in: Mono's X11 clipboard reports an image put on it (ContainsImage) but cannot hand it
' back (GetImage gives Nothing), so the host keeps the last image set and returns it while the clipboard holds one.

Namespace WordHost

    Friend Module ClipboardImages
        Private last As Image

        Friend Sub Patch(ByVal h As Harmony)
            Dim flags = BindingFlags.NonPublic Or BindingFlags.Static
            h.Patch(GetType(Clipboard).GetMethod("SetImage"), postfix:=New HarmonyMethod(GetType(ClipboardImages).GetMethod(NameOf(SetImagePostfix), flags)))
            h.Patch(GetType(Clipboard).GetMethod("GetImage"), postfix:=New HarmonyMethod(GetType(ClipboardImages).GetMethod(NameOf(GetImagePostfix), flags)))
        End Sub

        Private Sub SetImagePostfix(ByVal __0 As Image)
            last = __0
        End Sub

        Private Sub GetImagePostfix(ByRef __result As Image)
            If __result Is Nothing AndAlso Clipboard.ContainsImage() Then __result = last
        End Sub
    End Module

End Namespace
