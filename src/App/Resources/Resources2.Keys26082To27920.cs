/*
 * Exposes sixty-one resource accessors as expression-bodied static methods: twenty-five return
 * text through ResourceStore.GetString, thirty-five return bitmaps and one returns an icon through
 * GetObject followed by a cast. Each passes a hexadecimal literal to KeyTable.GetString and uses
 * the string it returns as the resource name, looked up under the shared resourceCulture value.
 * The literals rise from 0x65e2 to 0x6d10 in the order the methods appear, with text, bitmap and
 * icon entries interleaved. Because the using directives sit inside the namespace, ResourceKeys is
 * resolved relative to App.Resources first and only then at global scope.
 */
namespace App.Resources
{
    using ResourceKeys;
    using System.Drawing;
    using System.Runtime.CompilerServices;

    internal sealed partial class Resources2
    {
        /// <summary>
        /// 0x65e2 is an ordinary int literal equal to 26082, so hex and decimal forms pass the same
        /// number to KeyTable.GetString and converting between them changes nothing. NoInlining
        /// keeps the JIT from merging this accessor into callers, and SpecialName only sets a
        /// metadata flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText01() => 
            ResourceStore.GetString(KeyTable.GetString(0x65e2), resourceCulture);

        /// <summary>
        /// 0x660a is 26122, 40 above LoadText01's key. As with every accessor here, that number
        /// alone decides which entry comes back, so editing one digit points the method at another
        /// resource with no compile error.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText02() => 
            ResourceStore.GetString(KeyTable.GetString(0x660a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText03() => 
            ResourceStore.GetString(KeyTable.GetString(0x661e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText04() => 
            ResourceStore.GetString(KeyTable.GetString(0x663e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText05() => 
            ResourceStore.GetString(KeyTable.GetString(0x666e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText06() => 
            ResourceStore.GetString(KeyTable.GetString(0x6686), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText07() => 
            ResourceStore.GetString(KeyTable.GetString(0x66aa), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText08() => 
            ResourceStore.GetString(KeyTable.GetString(0x66c2), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText09() => 
            ResourceStore.GetString(KeyTable.GetString(0x66da), resourceCulture);

        /// <summary>
        /// LoadText10, at 0x66ee, ends the first run of text accessors and the next method reads a
        /// bitmap. A text key fed to a bitmap accessor would fail at the cast if the stored value
        /// is a string.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText10() => 
            ResourceStore.GetString(KeyTable.GetString(0x66ee), resourceCulture);

        /// <summary>
        /// The cast turns GetObject's object into a Bitmap. A stored value of another type throws
        /// InvalidCastException, and a null result goes through as null, so callers must allow for
        /// a missing image.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage01() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6718), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage02() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x672e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage03() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6748), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage04() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6764), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage05() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x677a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage06() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6796), resourceCulture);

        /// <summary>
        /// 0x67b8 is 26552, 34 above LoadImage06's 0x6796. Steps between neighbours vary, so a new
        /// key cannot be computed by adding a fixed step.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage07() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x67b8), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage08() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x67dc), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage09() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x67fc), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage10() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x680a), resourceCulture);

        /// <summary>
        /// Each call repeats the KeyTable and ResourceStore lookups, and nothing in these accessors
        /// keeps the result. A caller that needs the same image many times can hold on to the
        /// returned reference itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage11() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x681e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage12() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6842), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage13() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6852), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage14() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6870), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage15() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6880), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage16() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x688e), resourceCulture);

        /// <summary>
        /// Text accessors resume here at 0x689e. Their place between bitmap runs follows the key
        /// order, so sorting methods by kind would not change behaviour but would hide that order.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText11() => 
            ResourceStore.GetString(KeyTable.GetString(0x689e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText12() => 
            ResourceStore.GetString(KeyTable.GetString(0x68ba), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText13() => 
            ResourceStore.GetString(KeyTable.GetString(0x68e0), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText14() => 
            ResourceStore.GetString(KeyTable.GetString(0x6904), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText15() => 
            ResourceStore.GetString(KeyTable.GetString(0x6932), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText16() => 
            ResourceStore.GetString(KeyTable.GetString(0x6968), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText17() => 
            ResourceStore.GetString(KeyTable.GetString(0x6992), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText18() => 
            ResourceStore.GetString(KeyTable.GetString(0x69c4), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText19() => 
            ResourceStore.GetString(KeyTable.GetString(0x69ea), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText20() => 
            ResourceStore.GetString(KeyTable.GetString(0x69fa), resourceCulture);

        /// <summary>
        /// 0x6a0a is 27146, so LoadImage17 starts the second bitmap run only 16 above LoadText20's
        /// 0x69fa. The size of the gap plays no part in the lookup.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage17() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6a0a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage18() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6a16), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage19() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6a2a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage20() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6a4c), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage21() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6a64), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage22() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6a78), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage23() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6a8a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage24() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6aa4), resourceCulture);

        /// <summary>
        /// LoadText21 through LoadText24 return strings through GetString with no cast, so a null
        /// or empty value from the store reaches the caller unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText21() => 
            ResourceStore.GetString(KeyTable.GetString(0x6aba), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText22() => 
            ResourceStore.GetString(KeyTable.GetString(0x6af0), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText23() => 
            ResourceStore.GetString(KeyTable.GetString(0x6b34), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText24() => 
            ResourceStore.GetString(KeyTable.GetString(0x6b6a), resourceCulture);

        /// <summary>
        /// No accessor here catches exceptions, so failures raised inside KeyTable.GetString,
        /// ResourceStore.GetObject or the cast all propagate to whoever asked for the image.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage25() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6b94), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage26() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6bae), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage27() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6bce), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage28() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6bf0), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage29() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6c08), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage30() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6c3e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage31() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6c5e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage32() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6c72), resourceCulture);

        /// <summary>
        /// LoadImage33, at 0x6c7e, is the last bitmap before the icon, only 12 above LoadImage32's
        /// 0x6c72.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage33() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6c7e), resourceCulture);

        /// <summary>
        /// This entry is cast to Icon rather than Bitmap, and its key 0x6cb6 is 27830. Icon does
        /// not derive from Bitmap or Image, so the two casts are not interchangeable: copying a
        /// bitmap accessor's body here, or this body into a bitmap accessor, would throw at run
        /// time.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static System.Drawing.Icon LoadIcon() => 
            (System.Drawing.Icon) ResourceStore.GetObject(KeyTable.GetString(0x6cb6), resourceCulture);

        /// <summary>
        /// LoadText25, with key 0x6cc6, is the only text accessor after the icon and the last text
        /// accessor in this set.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LoadText25() => 
            ResourceStore.GetString(KeyTable.GetString(0x6cc6), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage34() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6cec), resourceCulture);

        /// <summary>
        /// 0x6d10 is 27920, the highest key here, and LoadImage35 is the last accessor. Keys stay
        /// strictly ascending through all sixty-one methods, so a new entry placed out of order
        /// would stand out.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LoadImage35() => 
            (Bitmap) ResourceStore.GetObject(KeyTable.GetString(0x6d10), resourceCulture);
    }
}
