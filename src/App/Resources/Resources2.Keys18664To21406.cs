/*
 * Maps seventy-three parameterless static accessors to localized strings through a two-stage
 * lookup. Each accessor passes its own fixed integer to ResourceKeys.KeyTable.GetString and uses
 * the returned string as a resource name. It then hands that name, with the class's
 * resourceCulture, to ResourceStore.GetString and returns the result. The integers rise strictly
 * from 18664 in LocalizedString01 to 21406 in LocalizedString73, matching the bounds in the file
 * name, and no two accessors share one. Nothing is cached or written here; the only shared state
 * involved is resourceCulture, which is read again on each call.
 */
namespace App.Resources {
    /// <summary>
    ///   Klasa zasobu ze zlokalizowanym tekstem itp.
    /// </summary>
    // Klasa została wygenerowana automatycznie za pomocą narzędzia StronglyTypedResourceBuilder
    // klasa za pomocą narzędzia, takiego jak ResGen lub Visual Studio.
    // Aby dodać lub usunąć składową, edytuj plik ResX, a następnie ponownie uruchom narzędzie ResGen
    // z opcją /str lub ponownie utwórz projekt VS.
    internal sealed partial class Resources2 {
        
        /// <summary>
        /// Every accessor in this class carries these same two attributes. NoInlining tells the JIT
        /// compiler to keep the method as a real call instead of copying its body into callers, so
        /// each accessor stays a distinct frame in stack traces and profiler output. SpecialName
        /// sets the specialname flag in the method's metadata. Nothing in the bodies depends on
        /// either attribute, so they change how the methods are compiled and described, not what
        /// string comes back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString01() {
            // The argument to KeyTable.GetString is evaluated first, so the key lookup completes
            // before ResourceStore is reached. If that first call throws, no handler exists here:
            // the exception leaves LocalizedString01 and ResourceStore.GetString is never called.
            // The value ResourceStore.GetString produces is returned unchanged, with no null
            // check, trimming or fallback text added by this accessor.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 18664 ), resourceCulture );
        }
        /// <summary>
        /// The two-digit suffix in each method name counts its position in this class, from 01 to
        /// 73. It never appears in the body, so the integer below, not the name, decides which text
        /// LocalizedString02 returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString02() {
            // Nothing here stores the looked-up string. Each call to LocalizedString02 repeats
            // both the KeyTable lookup for 18716 and the ResourceStore lookup, so a caller needing
            // the text many times can hold on to the returned value.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 18716 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString03() {
            // resourceCulture is read when this line runs, not when the class is loaded. If its
            // value changes between two calls to LocalizedString03, the same key 18770 can yield
            // text for two different cultures.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 18770 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString04() {
            // The integer is the only thing that tells these accessors apart. Swapping 18826 here
            // with a neighbour's value would make LocalizedString04 quietly return that
            // neighbour's text. No compiler check would catch it, because both values are plain
            // int literals of the same type.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 18826 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString05() {
            // Traced example: a call to LocalizedString05 evaluates KeyTable.GetString(18892) and
            // passes the resulting string plus resourceCulture to ResourceStore.GetString.
            // Whatever that call returns is what the caller receives.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 18892 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString06() {
            // Each argument in this class is larger than the one before it. LocalizedString06, at
            // 18946, sits between 18892 above and 18982 below, so a duplicated or misplaced value
            // breaks the rising order and is easy to spot.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 18946 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString07() {
            // These accessors take no parameters and assign no field, so concurrent calls share
            // only the read of resourceCulture and whatever the two lookup calls do internally.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 18982 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString08() {
            // If ResourceStore.GetString does not recognize the name built from 19026, this
            // accessor adds no handling of its own. Whatever that method does for an unknown name
            // is exactly what callers of LocalizedString08 see.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19026 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString09() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19070 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString10() {
            // The methods are internal, so only code in the same assembly, or in assemblies it
            // grants access to, can call them. Renaming LocalizedString10 breaks those callers at
            // compile time, while changing 19114 breaks nothing until the wrong text appears at
            // run time.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19114 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString11() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19158 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString12() {
            // The resource name is computed by KeyTable.GetString(19200), not written as a string
            // literal. A name that fails to resolve therefore surfaces only when LocalizedString12
            // first runs, never at compile time.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19200 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString13() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19240 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString14() {
            // Adding an accessor means copying one whole block, both attributes included, and
            // giving it an integer used by no other accessor. Reusing 19284 elsewhere would make
            // two methods return the text LocalizedString14 returns.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19284 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString15() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19328 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString16() {
            // The body has no effect beyond the two calls it makes. Discarding the result of
            // LocalizedString16, or calling it only to exercise the lookups, leaves nothing
            // changed in this class.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19372 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString17() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19416 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString18() {
            // LocalizedString18 passes 19442, with LocalizedString17 before it at 19416 and
            // LocalizedString19 after it at 19468. This shows the rising order holding across
            // adjacent accessors.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19442 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString19() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19468 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString20() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19504 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString21() {
            // The call inside KeyTable.GetString is a nested argument, so C# finishes it before
            // ResourceStore.GetString begins. Reordering the two lookups is impossible without
            // rewriting the expression, because the second needs the first one's string.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19530 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString22() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19556 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString23() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19582 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString24() {
            // A null resourceCulture is passed through as given. Which culture
            // ResourceStore.GetString then uses for 19608 is decided inside that call, not by
            // LocalizedString24.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19608 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString25() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19634 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString26() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19660 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString27() {
            // LocalizedString27 at 19686 follows the same two-step body as every other accessor
            // here. Any change to the shared pattern, such as caching or a fallback, would have to
            // be repeated in all seventy-three blocks to keep them consistent.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19686 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString28() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19730 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString29() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19770 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString30() {
            // Traced example: LocalizedString30 evaluates KeyTable.GetString(19810), then asks
            // ResourceStore.GetString for that name under resourceCulture, and returns its string.
            // If the key lookup throws, the exception reaches the caller directly.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19810 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString31() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19846 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString32() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19884 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString33() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19924 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString34() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19962 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString35() {
            // LocalizedString35 reads 19998 and LocalizedString36 reads 20030. The values cross
            // 20000 without any change in form, since each is simply an int literal passed as the
            // sole argument.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 19998 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString36() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20030 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString37() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20070 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString38() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20102 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString39() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20132 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString40() {
            // Because every accessor is static and has no parameters, LocalizedString40 gives the
            // same result for 20178 on every call, as long as resourceCulture and the data behind
            // both lookups stay the same.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20178 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString41() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20210 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString42() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20246 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString43() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20278 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString44() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20312 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString45() {
            // The return type is string, and no conversion or formatting happens here. If the text
            // fetched for 20346 contains format placeholders, filling them in is left to the
            // caller of LocalizedString45.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20346 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString46() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20382 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString47() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20424 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString48() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20464 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString49() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20500 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString50() {
            // LocalizedString50, at 20540, is an ordinary member of the sequence. The accessors
            // have no dependencies on one another, so any one of them can be called first or
            // alone.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20540 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString51() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20576 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString52() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20612 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString53() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20646 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString54() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20680 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString55() {
            // A failure inside ResourceStore.GetString for the name from 20726 also propagates out
            // of LocalizedString55 unchanged, since this method has no try or catch.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20726 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString56() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20768 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString57() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20812 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString58() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20854 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString59() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20898 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString60() {
            // LocalizedString60 uses 20942, and LocalizedString61 below uses 20986. Keeping each
            // accessor's integer beside its own name in this way lets a maintainer match an
            // accessor to its key without extra lookup.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20942 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString61() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 20986 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString62() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21026 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString63() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21062 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString64() {
            // From LocalizedString64 at 21092 through LocalizedString70 at 21272, each argument is
            // 30 larger than the one before. This only confirms that the strictly rising order
            // holds through this stretch of the class.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21092 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString65() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21122 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString66() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21152 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString67() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21182 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString68() {
            // LocalizedString68 at 21212 makes the same two calls as its neighbours. The only
            // difference between any two blocks in this class is the method name and the integer
            // argument.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21212 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString69() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21242 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString70() {
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21272 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString71() {
            // LocalizedString71 uses 21328, which follows 21272 in LocalizedString70 with a step
            // of 56. Every integer is unique and rising regardless of step size.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21328 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString72() {
            // LocalizedString72 passes 21366 and, like every accessor here, reads resourceCulture
            // on this call. A culture change made just before the call is reflected in the text
            // returned.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21366 ), resourceCulture );
        }
        [System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
        [System.Runtime.CompilerServices.SpecialName]
        internal static string LocalizedString73() {
            // LocalizedString73 is the last accessor, and its argument 21406 is the upper bound
            // named in the file name. An accessor added after it should use a larger unused
            // integer so that the rising order holds and the file name's range stays accurate.
            return ResourceStore.GetString( ResourceKeys.KeyTable.GetString( 21406 ), resourceCulture );
        }
    }
}
