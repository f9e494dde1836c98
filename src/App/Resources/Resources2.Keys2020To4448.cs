/*
 * Maps fixed integers to entries in the resource store. Each accessor passes its own number to
 * KeyTable.GetString, then hands the string that comes back, together with the shared
 * resourceCulture value, to ResourceStore. Three accessors fetch bitmaps through GetObject and
 * cast the result, and the other sixty-nine fetch text through GetString. Nothing is cached, so
 * each call repeats both lookups and uses whatever culture resourceCulture holds at that moment.
 * The accessors take no arguments and need no call order among themselves; they only need
 * KeyTable, ResourceStore and resourceCulture to be ready when first called.
 */
using System.Drawing;
using System.Runtime.CompilerServices;

namespace App.Resources
{
	internal sealed partial class Resources2
	{
		/// <summary>
		/// NoInlining stops the JIT from merging this accessor into its callers, so the lookup
		/// always runs as a call of its own. SpecialName only sets a metadata flag. Every accessor
		/// in this set carries the same two attributes, and neither changes the value returned.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static Bitmap Image01()
		{
			// GetObject returns object, so this cast is where a wrong entry type shows up.
			// Anything other than a Bitmap throws InvalidCastException here, while a null result
			// passes through as null and reaches the caller unchecked.
			return (Bitmap)ResourceStore.GetObject(global::ResourceKeys.KeyTable.GetString(2020), resourceCulture);
		}

		/// <summary>
		/// Key 2042 sits 22 above Image01's 2020. The number is the only thing tying this method to
		/// its image, so swapping two numbers swaps the bitmaps returned and no compile error will
		/// flag it.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static Bitmap Image02()
		{
			return (Bitmap)ResourceStore.GetObject(global::ResourceKeys.KeyTable.GetString(2042), resourceCulture);
		}

		/// <summary>
		/// Image03, with key 2066, is the last bitmap accessor here, and every method after it
		/// reads text. Copying this body for a string entry would mean switching to GetString and
		/// dropping the cast.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static Bitmap Image03()
		{
			return (Bitmap)ResourceStore.GetObject(global::ResourceKeys.KeyTable.GetString(2066), resourceCulture);
		}

		/// <summary>
		/// Text accessors need no cast because ResourceStore.GetString is typed to return string.
		/// Key 2096 continues the ascending run, 30 above Image03's 2066.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text01()
		{
			// resourceCulture is read at call time rather than captured. If it changes later, this
			// and every other accessor here return entries for the new culture from then on.
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2096), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text02()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2120), resourceCulture);
		}

		/// <summary>
		/// Text03 reads key 2164, 44 above Text02's 2120. The call has the same shape as its
		/// neighbours with only the literal changed, so a typo in that literal silently selects
		/// another entry.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text03()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2164), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text04()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2198), resourceCulture);
		}

		/// <summary>
		/// No accessor in this set shares a number with another, so each maps to a distinct key.
		/// Giving a new accessor a number already used here would make it an alias of the existing
		/// entry.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text05()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2242), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text06()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2272), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text07()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2292), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text08()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2316), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text09()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2352), resourceCulture);
		}

		/// <summary>
		/// The suffix in a method name counts accessors, not keys. Text10 reads key 2382, and
		/// nothing links 10 to 2382 except this line, so renaming or reordering methods never
		/// changes which entry they read.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text10()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2382), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text11()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2424), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text12()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2474), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text13()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2520), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text14()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2560), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text15()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2588), resourceCulture);
		}

		/// <summary>
		/// There is no try or catch anywhere here, so any exception thrown by KeyTable.GetString or
		/// ResourceStore.GetString goes straight to the caller of this accessor.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text16()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2622), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text17()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2650), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text18()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2674), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text19()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2708), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text20()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2750), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text21()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2794), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text22()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2828), resourceCulture);
		}

		/// <summary>
		/// Like each text accessor, this is a parameterless static method, so callers invoke
		/// Text23() directly on the class and trigger a fresh lookup of key 2858 on every call.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text23()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2858), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text24()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2882), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text25()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2902), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text26()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2938), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text27()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(2968), resourceCulture);
		}

		/// <summary>
		/// The step between keys is not fixed. Text27 to Text28 rises from 2968 to 3000, a step of
		/// 32, while the next step, to Text29's 3054, is 54, so a new number cannot be found by
		/// adding a constant to its neighbour.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text28()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3000), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text29()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3054), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text30()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3102), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text31()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3152), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text32()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3176), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text33()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3214), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text34()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3252), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text35()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3294), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text36()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3322), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text37()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3342), resourceCulture);
		}

		/// <summary>
		/// The returned string is not checked, so a null or empty value from the store reaches
		/// callers unchanged, and callers that format or display it must handle that case
		/// themselves.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text38()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3376), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text39()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3410), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text40()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3438), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text41()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3468), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text42()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3510), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text43()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3538), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text44()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3580), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text45()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3616), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text46()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3650), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text47()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3678), resourceCulture);
		}

		/// <summary>
		/// Every key number in this set is even, running from 2020 up to 4448, and each is larger
		/// than the one before. Keeping new accessors in that order makes a repeated number easy to
		/// spot.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text48()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3720), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text49()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3756), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text50()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3786), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text51()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3818), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text52()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3856), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text53()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3894), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text54()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3930), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text55()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3960), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text56()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(3986), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text57()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4014), resourceCulture);
		}

		/// <summary>
		/// Text58 follows the same two-step lookup as every text accessor. The number 4048 picks a
		/// name from KeyTable, and ResourceStore searches under resourceCulture for that name, not
		/// for 4048.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text58()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4048), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text59()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4080), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text60()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4120), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text61()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4162), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text62()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4188), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text63()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4226), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text64()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4262), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text65()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4286), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text66()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4328), resourceCulture);
		}

		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text67()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4362), resourceCulture);
		}

		/// <summary>
		/// Text68 reads 4412, 50 above Text67's 4362. Only the exact value matters to the lookup,
		/// so a gap of any size between neighbours changes nothing.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text68()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4412), resourceCulture);
		}

		/// <summary>
		/// Text69, at 4448, is the last and highest-keyed accessor in this set, and the sixty-ninth
		/// text accessor counting from Text01 at 2096.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string Text69()
		{
			return ResourceStore.GetString(global::ResourceKeys.KeyTable.GetString(4448), resourceCulture);
		}
	}
}
