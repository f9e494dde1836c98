/*
 * Supplies the ribbon markup and callbacks for an Office ribbon that is exposed through COM.
 * GetCustomUI reads the ribbon XML from an embedded resource. Ribbon_Load stores the ribbon
 * handle, and the reload and click handlers invalidate through it later, so Ribbon_Load must run
 * first. Labels, tips and icons are looked up in a resource store by control id, with a default
 * entry used when a lookup throws. The click handlers set flags on ThisAddIn and leave the
 * built-in command to run.
 */
namespace brariVel {
    [System.Runtime.InteropServices.ComVisible(true)]
    public class Ribbon1 : Microsoft.Office.Core.IRibbonExtensibility {
        public static bool addinLoadedOk;
        public static bool appVersionUpdate;
        /// <summary>
        /// Static copy of the ribbon handle, so other code can trigger a redraw without an
        /// instance. It stays null until Ribbon_Load runs.
        /// </summary>
        public static Microsoft.Office.Core.IRibbonUI MyRibbon;
        private Microsoft.Office.Core.IRibbonUI MyRibbonLocal;

        public Ribbon1() {
        }

        #region Basic Ribbon control initiation, including callback

        /// <summary>
        /// The resource name is matched without regard to case, and null comes back if nothing
        /// matches.
        /// </summary>
        public string GetCustomUI(string ribbonID) { return GetResourceText("Scripter.Ribbon.xml"); }

        public void Ribbon_Load(Microsoft.Office.Core.IRibbonUI ribbonUI) {
            MyRibbonLocal = ribbonUI;
            MyRibbon = ribbonUI;
        }

        public void Ribbon_Reload() {
            MyRibbon.Invalidate();
        }

        public void RibbonControl_Reload(string control) {
            MyRibbon.InvalidateControl(control);
        }

        public System.Drawing.Bitmap GetItemIcon(string imageName) {
            System.Drawing.Bitmap bitmapResult;

            // If the lookup or the cast to Bitmap throws, the "imageMissing" resource is returned
            // instead.
            try { bitmapResult = (System.Drawing.Bitmap)App.Resources.Resources2.ResourceStore.GetObject(imageName); }
            catch (System.Exception) { bitmapResult = (System.Drawing.Bitmap)App.Resources.Resources2.ResourceStore.GetObject("imageMissing"); }
            return bitmapResult;
        }

        #endregion

        #region Fill Item Label and Tip

        public string GetItemLabel(Microsoft.Office.Core.IRibbonControl control) {
            // The key is "lbl" plus the control id, so a control with id "Foo" reads "lblFoo".
            try { return App.Resources.Resources2.ResourceStore.GetString("lbl" + control.Id); }
            catch (System.Exception) { return App.Resources.Resources2.ResourceStore.GetString("ItemLabelUndefined"); }
        }

        public string GetItemTip(Microsoft.Office.Core.IRibbonControl control) {
            try {
                if (control.Id == "") return App.Resources.Resources2.ResourceStore.GetString("");
                // The three radio choices map to "Tip_rdoApply…" keys. Every other id reads "tip_"
                // plus the id.
                switch (control.Id) {
                    case "EE_PririnoChoice": return App.Resources.Resources2.ResourceStore.GetString("Tip_rdoApplyPririno");
                    case "EE_PsChoice": return App.Resources.Resources2.ResourceStore.GetString("Tip_rdoApplyPs");
                    case "EE_RemoveChoice": return App.Resources.Resources2.ResourceStore.GetString("Tip_rdoApplyRemove");
                    default: return App.Resources.Resources2.ResourceStore.GetString("tip_" + control.Id);
                }
            } catch (System.Exception) { return App.Resources.Resources2.ResourceStore.GetString("ItemLabelUndefined"); }
        }

        #endregion

        #region On-demand ribbon item enable/disable actions

        public void ClkSaveAs(Microsoft.Office.Core.IRibbonControl control, ref bool cancelDefault) {
            brariVel.ThisAddIn.ClkedSaveAs = true;
            // Invalidating makes the ribbon call its get callbacks again, so they can reflect the
            // flag set just above.
            MyRibbonLocal.Invalidate();
            // Setting this to false lets PowerPoint's own save command run after the flag is
            // recorded.
            cancelDefault = false;
        }

        public void ClkSave(Microsoft.Office.Core.IRibbonControl control, ref bool cancelDefault) {
            brariVel.ThisAddIn.ClkedSave = true;
            MyRibbonLocal.Invalidate();
            cancelDefault = false;
        }

        public void ClkPicInsert(Microsoft.Office.Core.IRibbonControl control, ref bool cancelDefault) {
            MyRibbonLocal.Invalidate();
            cancelDefault = false;
        }

        public void ClkNbrList(Microsoft.Office.Core.IRibbonControl control, ref bool cancelDefault) {
            // The message box is shown on every click, before the flag is set.
            Microsoft.VisualBasic.Interaction.MsgBox("Remember to study the help section, not just for learning what this CheckBox doesn't do, but for understanding\xd\n PowerPoint's very own odd behaviour. ", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
            brariVel.ThisAddIn.ClkedNbrList = true;
        }

        public string ShowUpdate(Microsoft.Office.Core.IRibbonControl control) {
            // Reads "ShowAbout" from the registry key held in pririNoPPTPref. The method returns
            // "True" only when that value equals true under Visual Basic's loose comparison;
            // otherwise it returns "False".
            if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(RegistryAccess.Registry.GetValue(brariVel.ThisAddIn.pririNoPPTPref, "ShowAbout", null), true, false)) { return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(true); } else { return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(false); }
        }

        #endregion

        private static string GetResourceText(string resourceName) {
            System.Reflection.Assembly assembly = System.Reflection.Assembly.GetExecutingAssembly();
            string[] resourceNames = assembly.GetManifestResourceNames();
            // The loop scans every embedded resource name and returns the text of the first one
            // that matches.
            for (int i = 0; i < resourceNames.Length; i++) {
                if (string.Compare(resourceName, resourceNames[i], System.StringComparison.OrdinalIgnoreCase) == 0) {
                    using (System.IO.StreamReader reader = new System.IO.StreamReader(assembly.GetManifestResourceStream(resourceNames[i]))) {
                        if (reader != null) return reader.ReadToEnd();
                    }
                }
            }
            return null;
        }

    }

}
