/*
 * Looks up localized text through a set of parameterless accessors, each tied to one fixed integer
 * key. Every accessor passes its integer to KeyTable.GetString to get a resource name, then passes
 * that name and the static resourceCulture member to ResourceStore.GetString, and returns the
 * result unchanged. The only state the accessors share is resourceCulture, which is read fresh on
 * every call. Nothing is cached and no accessor depends on another, so they can be called in any
 * order and any number of times. The accessors in this part of the partial class run in ascending
 * numeric order of their keys.
 */
namespace App.Resources
{
    internal sealed partial class Resources2
    {
        /// <summary>
        /// NoInlining tells the JIT never to fold this body into a caller. Every call therefore
        /// runs as its own frame named after the accessor, so it shows up under that name in stack
        /// traces and profiles. The attribute is fully qualified with global:: so that no type
        /// named System or Runtime inside App or App.Resources can capture the lookup; the same
        /// holds for the global::ResourceKeys reference below.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text7624()
        {
            // The text is fetched in two steps. First, 7624 becomes a resource name through
            // KeyTable.GetString. Then that name and resourceCulture go to
            // ResourceStore.GetString. Whatever that second call returns, null included, reaches
            // the caller as is, because this method adds no check, default, trimming or
            // formatting.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(7624), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text7680()
        {
            // The keys do not step by a fixed amount. 7680 − 7624 = 56, but the next key is 7720 −
            // 7680 = 40. So a key cannot be worked out from its neighbours, and any new accessor
            // must carry its own literal.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(7680), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text7720()
        {
            // The number in the method name and the literal argument must always match. An edit
            // that renames Text7720 but leaves 7720 in the call, or the reverse, compiles cleanly
            // and silently returns another entry's text.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(7720), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text7760()
        {
            // The method takes no culture argument, so callers cannot pick a language per call.
            // The culture comes only from the shared resourceCulture member, and changing it
            // affects every accessor in the class from the next call on.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(7760), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text7820()
        {
            // Each call repeats both lookups. For example, two calls to Text7820 run
            // KeyTable.GetString(7820) twice and ResourceStore.GetString twice, because no result
            // is stored in this class. A caller that needs the text many times in a loop can keep
            // the returned string itself.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(7820), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text7866()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(7866), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text7922()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(7922), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text7980()
        {
            // resourceCulture is read when the call happens, not when the class is set up. So if
            // code between two calls to Text7980 changes resourceCulture, the second call looks
            // the same key up under the new culture and can return different text.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(7980), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8046()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8046), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8088()
        {
            // There is no try or catch here. Any exception thrown by KeyTable.GetString for 8088,
            // or by ResourceStore.GetString for the name it produced, goes straight to the caller
            // of Text8088.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8088), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8126()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8126), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8162()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8162), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8194()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8194), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8234()
        {
            // The resource name is not written anywhere in this code; it comes from KeyTable at
            // run time. If KeyTable maps 8234 to a different name, Text8234 returns different text
            // even though this line is unchanged.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8234), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8268()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8268), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8330()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8330), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8398()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8398), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8448()
        {
            // Being internal and static, the accessor is called on the class rather than on an
            // instance, and only from inside this assembly. Text8448 is a plain method call, not a
            // property, so each use is an explicit lookup.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8448), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8506()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8506), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8566()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8566), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8628()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8628), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8698()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8698), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8762()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8762), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8818()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8818), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8872()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8872), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8938()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8938), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text8978()
        {
            // This is one more instance of the same two-step pattern: 8978 becomes a name through
            // KeyTable, and that name is read under resourceCulture. Changing how the lookup works
            // means editing every accessor in the same way, because no shared helper is used.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(8978), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9032()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9032), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9086()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9086), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9144()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9144), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9202()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9202), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9264()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9264), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9332()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9332), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9390()
        {
            // To trace Text9390: KeyTable.GetString(9390) gives a name, and
            // ResourceStore.GetString(name, resourceCulture) gives the text that is returned. No
            // other key or accessor is consulted, so editing this method cannot change what any
            // other TextNNNN returns.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9390), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9454()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9454), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9518()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9518), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9576()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9576), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9622()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9622), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9662()
        {
            // The gaps keep varying here as well. 9662 − 9622 = 40, but 9622 − 9576 = 46. Any
            // search or tool that assumes a regular stride between keys will skip or invent
            // entries.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9662), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9704()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9704), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9746()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9746), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9788()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9788), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9844()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9844), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9900()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9900), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9942()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9942), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text9990()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(9990), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10040()
        {
            // This is the first five-digit key in the file. The methods are ordered by numeric
            // value, not as text: a text sort would put Text10040 ahead of Text7624. New accessors
            // belong at their numeric position.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10040), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10098()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10098), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10148()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10148), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10202()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10202), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10258()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10258), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10312()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10312), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10352()
        {
            // Resources2 is sealed and partial, so other files can add members to the same class.
            // resourceCulture must be a static member reachable from here, because these static
            // methods name it without qualification.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10352), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10412()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10412), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10460()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10460), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10494()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10494), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10548()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10548), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10600()
        {
            // Like every accessor, Text10600 takes no input that could be empty, zero or out of
            // range. Its only input is the fixed literal 10600, so its output varies only with
            // resourceCulture and with what the two lookups return.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10600), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10656()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10656), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10704()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10704), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10770()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10770), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10818()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10818), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10868()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10868), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10928()
        {
            // The literal 10928 is an int, well within range, and the compiler checks it. A
            // mistyped digit is not caught, however, and just selects whatever name KeyTable
            // returns for the wrong number.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10928), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text10982()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(10982), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text11042()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(11042), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text11102()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(11102), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text11160()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(11160), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text11204()
        {
            // Two accessors with the same literal would return the same text, so a duplicated
            // number is not a compile error. Only the method names must be unique within
            // Resources2, across every partial file of the class.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(11204), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text11270()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(11270), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text11302()
        {
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(11302), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text11330()
        {
            // Text11330 is called the same way as the others and has no dependency on the
            // accessors before or after it, so removing it only affects the code that calls it.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(11330), resourceCulture);
        }
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string Text11364()
        {
            // 11364 is the highest key in this part of the class, which matches the range given in
            // the file name. An accessor for a higher key added to this file would put that name
            // out of step with the contents.
            return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(11364), resourceCulture);
        }
    }
}
