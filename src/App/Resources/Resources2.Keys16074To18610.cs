namespace App.Resources {
    /// <summary>
    ///   A strongly-typed resource class, for looking up localized strings, etc.
    /// </summary>
    internal sealed partial class Resources2 {

        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16074() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16074), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16094() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16094), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16114() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16114), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource16140() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(16140), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16190() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16190), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16236() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16236), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16284() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16284), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16320() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16320), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16356() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16356), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16374() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16374), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16402() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16402), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16422() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16422), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16452() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16452), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16480() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16480), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Icon IconResource16504() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16504), resourceCulture);
            return ((global::System.Drawing.Icon)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Icon IconResource16522() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16522), resourceCulture);
            return ((global::System.Drawing.Icon)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Icon IconResource16542() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16542), resourceCulture);
            return ((global::System.Drawing.Icon)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Icon IconResource16558() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16558), resourceCulture);
            return ((global::System.Drawing.Icon)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16586() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16586), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource16606() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16606), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource16624() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(16624), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource16678() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(16678), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource16722() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(16722), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource16762() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(16762), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource16802() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(16802), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource16862() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(16862), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource16924() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(16924), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource16976() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(16976), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17024() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17024), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17090() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17090), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17146() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17146), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17182() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17182), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17234() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17234), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17282() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17282), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17328() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17328), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17366() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17366), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17416() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17416), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17462() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17462), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17510() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17510), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17564() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17564), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17612() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17612), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource17654() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(17654), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource17684() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(17684), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource17702() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(17702), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource17726() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(17726), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource17770() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(17770), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource17828() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(17828), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap ImageResource17888() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(17888), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17942() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17942), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource17966() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(17966), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18004() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18004), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18052() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18052), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18084() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18084), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18124() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18124), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18150() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18150), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18196() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18196), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18248() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18248), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18286() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18286), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18318() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18318), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18354() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18354), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18410() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18410), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18462() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18462), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18514() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18514), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18562() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18562), resourceCulture);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string TextResource18610() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(18610), resourceCulture);
        }
    }
}
