/*
 * Exposes three bitmap resources and the application's settings object. Each image getter turns a
 * fixed integer into a key string through the key table, asks the resource store for the object
 * under that key using the class's resourceCulture, and casts the result to a Bitmap. The settings
 * property simply forwards to the default settings instance.
 */
using System.Drawing;
using System.Runtime.CompilerServices;

namespace App.Resources
{
    internal sealed partial class Resources2 {
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap GetImageOne() {
            object obj = ResourceStore.GetObject(global::ResourceKeys.KeyTable.GetString(27932), resourceCulture);
            // A stored object of another type makes this cast throw InvalidCastException, while a
            // null lookup result is returned as null.
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap GetImageTwo() {
            object obj = ResourceStore.GetObject(global::ResourceKeys.KeyTable.GetString(27958), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap GetImageThree() {
            object obj = ResourceStore.GetObject(global::ResourceKeys.KeyTable.GetString(27970), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
    }
}

namespace brariVel.My {
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::Microsoft.VisualBasic.HideModuleName()]
    [global::Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    internal sealed class MySettingsProperty {
        
        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
        internal static global::brariVel.My.MySettings Settings {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get {
                // Returns whatever MySettings.Default yields on each read, with no caching at this
                // level.
                return global::brariVel.My.MySettings.Default;
            }
        }
    }
}
