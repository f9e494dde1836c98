/*
 * Provides parameterless static accessors on the partial class Resources2, each returning one
 * localized string or Bitmap. Every accessor follows the same path: an integer constant goes to
 * ResourceKeys.KeyTable.GetString, the returned string becomes the resource name, and
 * ResourceStore fetches that entry for the culture held in the shared static field
 * Resources2.resourceCulture. Nothing is cached here, so each call repeats both lookups and sees
 * the current value of resourceCulture. The decimal suffix of each method name equals its hex
 * constant, and the constants rise from 0x118a to 0x1d92 in the order the methods appear.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.CodeDom.Compiler;
using System.Drawing;
using System.Resources;
using System.Runtime.CompilerServices;

namespace App.Resources {
    internal sealed partial class Resources2 {
        /// <summary>
        /// NoInlining stops the JIT from inlining this accessor into its callers, so the body runs
        /// as its own call and shows as its own frame in a stack trace. SpecialName only sets the
        /// specialname metadata flag on the method; the result is the same either way.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText4490() {
            // Worked example: 0x118a is 4490, the suffix in this method's name. KeyTable.GetString
            // receives 4490, and whatever name it returns is passed on with resourceCulture to
            // ResourceStore.GetString. Nothing here catches exceptions, so a failure in either
            // call reaches the caller unchanged.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x118a), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText4532() {
            // resourceCulture is read at the moment of the call, not captured earlier. If it
            // changes between two calls to LocalizedText4532, the second call looks up the entry
            // for the new culture under the same key.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x11b4), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText4562() {
            // The gaps between constants are uneven: 0x11b4 to 0x11d2 is a step of 30, and 0x11d2
            // to 0x11f2 is a step of 32. A constant therefore can't be worked out from its
            // neighbours; it matches only its own method's suffix, here 4562.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x11d2), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText4594() {
            // Each of these accessors has its own constant and shares no state except
            // resourceCulture, so calls can come in any order and in any number.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x11f2), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText4630() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1216), Resources2.resourceCulture);
        }

        /// <summary>
        /// This is the first Bitmap accessor in the block. Text and image accessors are interleaved
        /// by rising constant rather than grouped by return type.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage4660() {
            // GetObject returns an object, and the cast then requires a Bitmap. A resource of any other type under this key throws
            // InvalidCastException here. A null result gets through the cast as a null Bitmap.
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x1234), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText4682() {
            // Text accessors call ResourceStore.GetString, and image accessors call
            // ResourceStore.GetObject and then cast. Switching an entry from text to image under
            // the same constant means changing both the return type and the call.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x124a), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText4736() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1280), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText4800() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x12c0), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText4858() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x12fa), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText4928() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1340), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5000() {
            // 0x1388 is 5000, and the name ends in 5000, in keeping with the rule that the suffix
            // is the constant written in decimal.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1388), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5064() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x13c8), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5124() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1404), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5184() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1440), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5240() {
            // The result is whatever ResourceStore.GetString returns for this name and culture. It
            // goes back as is, with no trimming, formatting or null check in between.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1478), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5304() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x14b8), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5376() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1500), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5450() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x154a), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5524() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1594), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5586() {
            // 0x15d2 is 4096 + 1280 + 208 + 2 = 5586, so a mistyped digit in either the constant
            // or the name breaks the pairing that lets the two be checked against each other.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x15d2), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5644() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x160c), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5718() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1656), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5784() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1698), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5824() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x16c0), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5866() {
            // 0x16ea is 5866. Steps around here run 42 from 0x16c0 and 50 to 0x171c.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x16ea), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5916() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x171c), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText5962() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x174a), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6028() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x178c), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6088() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x17c8), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6138() {
            // This is the last string accessor before the run of Bitmap accessors; 0x17fa is 6138.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x17fa), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6172() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x181c), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage6226() {
            // This starts seven Bitmap accessors in a row, 0x1852 through 0x191c (6226 to 6428).
            // Each uses the GetObject-and-cast pattern already described at LocalizedImage4660.
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x1852), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage6270() {
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x187e), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage6314() {
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x18aa), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage6348() {
            // 0x18cc is 6348. Like the other image accessors, the cast happens inside this method,
            // so a type mismatch surfaces here rather than in the code that uses the Bitmap.
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x18cc), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage6376() {
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x18e8), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage6408() {
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x1908), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage6428() {
            // This is the last of the seven-image run; 0x191c is 6428. The next accessor returns a
            // string again.
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x191c), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6450() {
            // String accessors resume at 0x1932 (6450) and continue through 0x1b52 (6994) before
            // the next images.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1932), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6502() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1966), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6536() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1988), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6574() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x19ae), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6626() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x19e2), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6664() {
            // 0x1a08 is 6664, a step of 38 from 0x19e2 (6626).
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1a08), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6706() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1a32), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6758() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1a66), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6810() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1a9a), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6850() {
            // 0x1ac2 is 6850. The KeyTable call and the ResourceStore call run in that order on
            // every invocation, because the resource name isn't known until KeyTable returns it.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1ac2), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6896() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1af0), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6944() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1b20), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText6994() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1b52), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage7028() {
            // Three Bitmap accessors follow: 7028, 7050 and 7076 (0x1b74, 0x1b8a, 0x1ba4). Then
            // come three strings, a single image at 7228, one string, and three more images from
            // 7314 to 7370.
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x1b74), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage7050() {
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x1b8a), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage7076() {
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x1ba4), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText7094() {
            // 0x1bb6 is 7094, only 18 above the previous constant 0x1ba4, which is one of the
            // smallest steps in the block.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1bb6), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText7140() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1be4), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText7182() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1c0e), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage7228() {
            // This is a lone Bitmap accessor between two strings; 0x1c3c is 7228.
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x1c3c), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText7270() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1c66), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage7314() {
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x1c92), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage7344() {
            // 0x1cb0 is 7344. This is the middle of the last three-image run, which goes from
            // 0x1c92 to 0x1cca.
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x1cb0), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static Bitmap LocalizedImage7370() {
            return (Bitmap) ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(0x1cca), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText7392() {
            // From here to the end every accessor returns a string; 0x1ce0 is 7392, and the next
            // constant, 0x1cf2, is 18 higher.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1ce0), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText7410() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1cf2), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText7472() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1d30), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText7514() {
            // 0x1d5a is 7514. The step to the final constant, 0x1d92, is 56.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1d5a), Resources2.resourceCulture);
        }

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string LocalizedText7570() {
            // This is the last accessor. 0x1d92 is 7570, the upper end of the range in the file
            // path, just as 0x118a = 4490 in LocalizedText4490 is its lower end.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(0x1d92), Resources2.resourceCulture);
        }
    }
}
