#pragma warning disable
namespace App.Resources
{
	internal sealed partial class Resources2
	{
		/// <summary>
		/// NoInlining stops the JIT from merging this body into its callers, so each accessor
		/// remains a separate method at run time. SpecialName sets the metadata flag that marks the
		/// method as special to compilers and tools. Every accessor in this file carries the same
		/// two attributes, so a new accessor added here should carry both to keep the pattern
		/// uniform.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString01()
		{
			// The integer is the only link between this method and its resource: KeyTable turns
			// 14018 into a name, and ResourceStore resolves that name as a string for
			// resourceCulture. If KeyTable's entries change, this accessor silently returns a
			// different resource even though this line does not change.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(14018), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString02()
		{
			// Same path as the accessor above, with 14066 as the KeyTable argument, which is 48
			// past the previous one.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(14066), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString03()
		{
			// Resolves entry 14112 as a string. This is the last of the first string run before
			// the bitmap accessors begin.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(14112), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap01()
		{
			// Unlike the string accessors, this one calls GetObject, which returns object, and
			// then applies an explicit cast. A stored value of any other type raises
			// InvalidCastException at this line, inside the accessor. A null result passes through
			// a reference cast unchanged and reaches the caller as null, so callers should not
			// assume a Bitmap instance.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14166), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap02()
		{
			// The arguments step from 14166 to 14190 to 14226, gaps of 24 and 36. Because the
			// spacing is uneven, each value must be copied exactly and cannot be computed from its
			// neighbour.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14190), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap03()
		{
			// Resolves entry 14226 and casts the object to Bitmap, following the same rules as
			// GetBitmap01.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14226), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap04()
		{
			// Entry 14258, which is 32 past the previous accessor's argument.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14258), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap05()
		{
			// Entry 14290. The same resource name and culture go to GetObject on every call, so
			// identical inputs yield whatever ResourceStore returns for them each time. This code
			// keeps no copy of its own.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14290), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap06()
		{
			// Entry 14306, only 16 past the previous argument, the smallest gap in the first
			// bitmap run.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14306), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap07()
		{
			// Entry 14330, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14330), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap08()
		{
			// Entry 14352, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14352), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap09()
		{
			// Entry 14364, 12 past 14352 and the smallest gap anywhere in this file.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14364), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap10()
		{
			// Entry 14400, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14400), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap11()
		{
			// Entry 14434, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14434), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap12()
		{
			// Entry 14486, 52 past 14434.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14486), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap13()
		{
			// Entry 14522, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14522), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap14()
		{
			// Entry 14574, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14574), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap15()
		{
			// Entry 14610, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14610), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap16()
		{
			// Entry 14662, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14662), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap17()
		{
			// Entry 14698, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14698), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap18()
		{
			// Entry 14710, 12 past 14698.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14710), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap19()
		{
			// Entry 14744, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14744), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap20()
		{
			// Entry 14788, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14788), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap21()
		{
			// Entry 14806, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14806), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap22()
		{
			// Entry 14860, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14860), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap23()
		{
			// Entry 14888. This closes the first bitmap run, which holds 23 accessors and covers
			// arguments 14166 through 14888.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(14888), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString04()
		{
			// String lookups resume here and the argument keeps rising, to 14916. The numeric
			// suffixes count separately for each return type, so GetString04 follows GetString03
			// even though 23 bitmap accessors sit between them in the file.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(14916), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString05()
		{
			// Entry 14972, resolved through GetString. No cast is needed because
			// ResourceStore.GetString already returns string.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(14972), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString06()
		{
			// Entry 15026, resolved as a string.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(15026), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString07()
		{
			// Entry 15094, 68 past 15026 and the widest gap in the second string run.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(15094), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString08()
		{
			// Entry 15150, resolved as a string.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(15150), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString09()
		{
			// Entry 15194, resolved as a string.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(15194), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString10()
		{
			// Entry 15242, resolved as a string.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(15242), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString11()
		{
			// Entry 15290, resolved as a string.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(15290), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString12()
		{
			// Entry 15336, resolved as a string.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(15336), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString13()
		{
			// Entry 15404, resolved as a string.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(15404), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString14()
		{
			// Entry 15450, resolved as a string.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(15450), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static string GetString15()
		{
			// Entry 15500. This ends the second string run: twelve accessors, GetString04 through
			// GetString15.
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(15500), resourceCulture);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap24()
		{
			// Bitmap accessors resume at entry 15566, with numbering continuing from GetBitmap23.
			// The cast behaves as in GetBitmap01.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15566), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap25()
		{
			// Entry 15598, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15598), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap26()
		{
			// Entry 15626, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15626), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap27()
		{
			// Entry 15674, cast to Bitmap.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15674), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap28()
		{
			// Entry 15724. The next accessor is 30 further on, at 15754, and from there the
			// spacing becomes regular.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15724), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap29()
		{
			// From 15754 onward every accessor's argument is exactly 20 more than the one before.
			// For example, GetBitmap30 uses 15754 + 20 = 15774.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15754), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap30()
		{
			// Entry 15774, which is 15754 + 1 × 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15774), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap31()
		{
			// Entry 15794, which is 15754 + 2 × 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15794), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap32()
		{
			// Entry 15814, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15814), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap33()
		{
			// Entry 15834, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15834), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap34()
		{
			// Entry 15854, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15854), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap35()
		{
			// Entry 15874, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15874), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap36()
		{
			// Entry 15894, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15894), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap37()
		{
			// Entry 15914, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15914), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap38()
		{
			// Entry 15934, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15934), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap39()
		{
			// Entry 15954, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15954), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap40()
		{
			// Entry 15974, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15974), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap41()
		{
			// Entry 15994, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(15994), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap42()
		{
			// Entry 16014, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16014), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap43()
		{
			// Entry 16034, continuing the step of 20.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16034), resourceCulture)));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName()]
		internal static System.Drawing.Bitmap GetBitmap44()
		{
			// Entry 16054, the highest argument in this part, which is 15754 + 15 × 20. It matches
			// the upper bound in the file's path, just as GetString01's 14018 matches the lower
			// bound.
			return ((System.Drawing.Bitmap)(ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(16054), resourceCulture)));
		}
	}
}
#pragma warning restore
