/*
 * Supplies a run of parameterless static accessors on Resources2, each returning one localized
 * string. Every accessor takes the same two-step path: it passes a fixed integer to
 * KeyTable.GetString to get a resource key, then passes that key with resourceCulture to
 * ResourceStore.GetString and returns the result unchanged. The accessors hold no state of their
 * own. Their only shared input is resourceCulture, read on every call, so the culture in effect at
 * call time decides which text comes back. Nothing is cached or checked here, so whatever either
 * lookup returns or throws reaches the caller directly.
 */
namespace App.Resources
{
    using System.Runtime.CompilerServices;
    using ResourceKeys;

    internal sealed partial class Resources2
    {
        /// <summary>
        /// NoInlining stops the JIT from merging this body into its callers, so each call runs as a
        /// real call to this method. SpecialName sets the metadata flag that marks the member for
        /// special handling by compilers and tools. Every accessor below carries the same pair of
        /// attributes, and a new one should keep both so it matches the rest. The key integer,
        /// 0x5c7e here, is the only thing that tells one accessor apart from another.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString1() => ResourceStore.GetString(KeyTable.GetString(0x5c7e), resourceCulture);

        /// <summary>
        /// The integers are not evenly spaced. ResourceString1 passes 0x5c7e and this accessor
        /// passes 0x5c9e, a step of 0x20, while the next passes 0x5cca, a step of 0x2c. A key
        /// therefore cannot be worked out from the method's number, and each literal must be kept
        /// exactly as written when accessors are edited or moved.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString2() => ResourceStore.GetString(KeyTable.GetString(0x5c9e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString3() => ResourceStore.GetString(KeyTable.GetString(0x5cca), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString4() => ResourceStore.GetString(KeyTable.GetString(0x5ce6), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString5() => ResourceStore.GetString(KeyTable.GetString(0x5d14), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString6() => ResourceStore.GetString(KeyTable.GetString(0x5d32), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString7() => ResourceStore.GetString(KeyTable.GetString(0x5d54), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString8() => ResourceStore.GetString(KeyTable.GetString(0x5d76), resourceCulture);

        /// <summary>
        /// Steps between neighbours range from 0x12 upward. Here 0x5d8c follows 0x5d76, a gap of
        /// 0x16, and later 0x601c follows 0x600a, a gap of only 0x12. No common stride exists to
        /// check a literal against, so a mistyped value cannot be caught by spacing alone.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString9() => ResourceStore.GetString(KeyTable.GetString(0x5d8c), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString10() => ResourceStore.GetString(KeyTable.GetString(0x5dac), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString11() => ResourceStore.GetString(KeyTable.GetString(0x5dd2), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString12() => ResourceStore.GetString(KeyTable.GetString(0x5df2), resourceCulture);

        /// <summary>
        /// Across the accessors the integers rise strictly, so no two of them share one. Two
        /// accessors given the same integer would hand the same key to ResourceStore and return the
        /// same text. Keeping the order strictly rising when adding an accessor is a simple way to
        /// rule that out.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString13() => ResourceStore.GetString(KeyTable.GetString(0x5e24), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString14() => ResourceStore.GetString(KeyTable.GetString(0x5e3a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString15() => ResourceStore.GetString(KeyTable.GetString(0x5e62), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString16() => ResourceStore.GetString(KeyTable.GetString(0x5e8a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString17() => ResourceStore.GetString(KeyTable.GetString(0x5ea4), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString18() => ResourceStore.GetString(KeyTable.GetString(0x5ebe), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString19() => ResourceStore.GetString(KeyTable.GetString(0x5ee2), resourceCulture);

        /// <summary>
        /// The numeric suffix follows declaration order, so ResourceString20 is the twentieth
        /// accessor and passes 0x5f14. Callers reach each text only through the method name. A
        /// rename or reorder must therefore keep every name paired with its own literal, or callers
        /// would silently get a different string.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString20() => ResourceStore.GetString(KeyTable.GetString(0x5f14), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString21() => ResourceStore.GetString(KeyTable.GetString(0x5f38), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString22() => ResourceStore.GetString(KeyTable.GetString(0x5f4e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString23() => ResourceStore.GetString(KeyTable.GetString(0x5f66), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString24() => ResourceStore.GetString(KeyTable.GetString(0x5f80), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString25() => ResourceStore.GetString(KeyTable.GetString(0x5faa), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString26() => ResourceStore.GetString(KeyTable.GetString(0x5fc2), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString27() => ResourceStore.GetString(KeyTable.GetString(0x5fea), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString28() => ResourceStore.GetString(KeyTable.GetString(0x600a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString29() => ResourceStore.GetString(KeyTable.GetString(0x601c), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString30() => ResourceStore.GetString(KeyTable.GetString(0x6048), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString31() => ResourceStore.GetString(KeyTable.GetString(0x6064), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString32() => ResourceStore.GetString(KeyTable.GetString(0x6084), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString33() => ResourceStore.GetString(KeyTable.GetString(0x60a8), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString34() => ResourceStore.GetString(KeyTable.GetString(0x60c2), resourceCulture);

        /// <summary>
        /// 0x60f0 is followed by 0x6102, one of the two smallest steps here at 0x12. Nearby values
        /// are close together, so changing a single hex digit can land on a neighbour's key instead
        /// of failing.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString35() => ResourceStore.GetString(KeyTable.GetString(0x60f0), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString36() => ResourceStore.GetString(KeyTable.GetString(0x6102), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString37() => ResourceStore.GetString(KeyTable.GetString(0x6118), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString38() => ResourceStore.GetString(KeyTable.GetString(0x6130), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString39() => ResourceStore.GetString(KeyTable.GetString(0x6152), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString40() => ResourceStore.GetString(KeyTable.GetString(0x616e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString41() => ResourceStore.GetString(KeyTable.GetString(0x6190), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString42() => ResourceStore.GetString(KeyTable.GetString(0x61bc), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString43() => ResourceStore.GetString(KeyTable.GetString(0x61e4), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString44() => ResourceStore.GetString(KeyTable.GetString(0x620e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString45() => ResourceStore.GetString(KeyTable.GetString(0x622c), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString46() => ResourceStore.GetString(KeyTable.GetString(0x624a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString47() => ResourceStore.GetString(KeyTable.GetString(0x627a), resourceCulture);

        /// <summary>
        /// The accessor's result depends on two lookups in sequence. A key from KeyTable that
        /// ResourceStore does not recognise is handled entirely by ResourceStore, since nothing
        /// here tests the key or the returned string before passing it on.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString48() => ResourceStore.GetString(KeyTable.GetString(0x62a8), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString49() => ResourceStore.GetString(KeyTable.GetString(0x62d8), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString50() => ResourceStore.GetString(KeyTable.GetString(0x62f4), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString51() => ResourceStore.GetString(KeyTable.GetString(0x630e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString52() => ResourceStore.GetString(KeyTable.GetString(0x6332), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString53() => ResourceStore.GetString(KeyTable.GetString(0x634c), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString54() => ResourceStore.GetString(KeyTable.GetString(0x6368), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString55() => ResourceStore.GetString(KeyTable.GetString(0x6386), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString56() => ResourceStore.GetString(KeyTable.GetString(0x63a0), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString57() => ResourceStore.GetString(KeyTable.GetString(0x63c4), resourceCulture);

        /// <summary>
        /// 0x63f4 follows 0x63c4, a step of 0x30, close to the largest step here, 0x32, seen
        /// between 0x5df2 and 0x5e24. These wider gaps are just as valid as the narrow ones; the
        /// code attaches no meaning to the size of a step.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString58() => ResourceStore.GetString(KeyTable.GetString(0x63f4), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString59() => ResourceStore.GetString(KeyTable.GetString(0x6414), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString60() => ResourceStore.GetString(KeyTable.GetString(0x6430), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString61() => ResourceStore.GetString(KeyTable.GetString(0x644e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString62() => ResourceStore.GetString(KeyTable.GetString(0x6468), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString63() => ResourceStore.GetString(KeyTable.GetString(0x648a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString64() => ResourceStore.GetString(KeyTable.GetString(0x64a4), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString65() => ResourceStore.GetString(KeyTable.GetString(0x64c2), resourceCulture);

        /// <summary>
        /// Each accessor reads resourceCulture at the moment it runs, not when the class is loaded.
        /// Two calls to the same accessor can therefore return different text if the culture
        /// changes between them.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString66() => ResourceStore.GetString(KeyTable.GetString(0x64ec), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString67() => ResourceStore.GetString(KeyTable.GetString(0x650a), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString68() => ResourceStore.GetString(KeyTable.GetString(0x6522), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString69() => ResourceStore.GetString(KeyTable.GetString(0x653c), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString70() => ResourceStore.GetString(KeyTable.GetString(0x655e), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString71() => ResourceStore.GetString(KeyTable.GetString(0x6576), resourceCulture);

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString72() => ResourceStore.GetString(KeyTable.GetString(0x6590), resourceCulture);

        /// <summary>
        /// ResourceString73 passes 0x65b0, the largest integer used by these accessors. An accessor
        /// added after it keeps the strictly rising order only if its literal is larger than
        /// 0x65b0.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        internal static string ResourceString73() => ResourceStore.GetString(KeyTable.GetString(0x65b0), resourceCulture);
    }
}
