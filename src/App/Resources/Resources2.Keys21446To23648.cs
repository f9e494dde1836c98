/*
 * Looks up localized strings and images for the partial Resources2 class, one static member per
 * entry. Every member passes an integer literal to ResourceKeys.KeyTable.GetString to obtain a
 * resource name, then asks ResourceStore for that name under the class-wide resourceCulture field.
 * Text members use ResourceStore.GetString, and image members use ResourceStore.GetObject cast to
 * Bitmap. Nothing is cached here, so each call repeats both lookups, and a change to
 * resourceCulture affects the next call. The literals rise from 21446 to 23648 in declaration
 * order, and no call order is required.
 */
using System.Drawing;
using System.Runtime.CompilerServices;

namespace App.Resources
{
	internal sealed partial class Resources2
	{
		/// <summary>
		/// Only the literal 21446 ties this method to its entry. Renaming the method leaves the
		/// lookup unchanged, but editing the literal silently points it at a different name in
		/// KeyTable.
		/// </summary>
		internal static string LocalizedText012()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21446), resourceCulture);
		}

		/// <summary>
		/// The literals are not evenly spaced: 21446, then 21468, then 21514. A new member's
		/// literal therefore has to come from KeyTable itself, not from the gap between its
		/// neighbours.
		/// </summary>
		internal static string LocalizedText022()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21468), resourceCulture);
		}

		/// <summary>
		/// The method name carries no information about the key. LocalizedText03 resolves through
		/// 21514, so a method's number cannot be used to work out its literal.
		/// </summary>
		internal static string LocalizedText03()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21514), resourceCulture);
		}

		internal static string LocalizedText04()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21544), resourceCulture);
		}

		internal static string LocalizedText05()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21578), resourceCulture);
		}

		internal static string LocalizedText06()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21624), resourceCulture);
		}

		internal static string LocalizedText07()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21670), resourceCulture);
		}

		internal static string LocalizedText08()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21722), resourceCulture);
		}

		internal static string LocalizedText092()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21762), resourceCulture);
		}

		internal static string LocalizedText102()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21800), resourceCulture);
		}

		internal static string LocalizedText11()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21820), resourceCulture);
		}

		internal static string LocalizedText12()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21854), resourceCulture);
		}

		internal static string LocalizedText13()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21892), resourceCulture);
		}

		internal static string LocalizedText142()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21926), resourceCulture);
		}

		internal static string LocalizedText15()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21960), resourceCulture);
		}

		internal static string LocalizedText162()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(21992), resourceCulture);
		}

		internal static string LocalizedText17()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22024), resourceCulture);
		}

		/// <summary>
		/// This is a read-only property, unlike the surrounding methods, so callers read it without
		/// parentheses. Turning it into a method, or a method into a property, breaks every call
		/// site. The getter still runs both lookups on every read.
		/// </summary>
		internal static string rST_ProAssignStyle
		{
			get
			{
				return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22068), resourceCulture);
			}
		}

		internal static string LocalizedText182()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22108), resourceCulture);
		}

		internal static string LocalizedText192()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22138), resourceCulture);
		}

		internal static string LocalizedText202()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22168), resourceCulture);
		}

		internal static string LocalizedText21()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22198), resourceCulture);
		}

		internal static string LocalizedText222()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22240), resourceCulture);
		}

		/// <summary>
		/// This is another property like rST_ProAssignStyle, keyed by 22272. Reading it twice in a
		/// row performs two full lookups, so a caller in a loop may want to keep the result.
		/// </summary>
		internal static string rST_ProRestartNbrs
		{
			get
			{
				return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22272), resourceCulture);
			}
		}

		internal static string LocalizedText232()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22312), resourceCulture);
		}

		internal static string LocalizedText24()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22338), resourceCulture);
		}

		/// <summary>
		/// This property is keyed by 22366 and follows the same pattern as the other two
		/// properties. With resourceCulture set, the culture passed to ResourceStore is that
		/// field's current value at the moment of the read.
		/// </summary>
		internal static string rST_ProUpdateFields
		{
			get
			{
				return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22366), resourceCulture);
			}
		}

		internal static string LocalizedText25()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22408), resourceCulture);
		}

		internal static string LocalizedText26()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22446), resourceCulture);
		}

		internal static string LocalizedText27()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22480), resourceCulture);
		}

		internal static string LocalizedText28()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22534), resourceCulture);
		}

		internal static string LocalizedText292()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22570), resourceCulture);
		}

		internal static string LocalizedText302()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22606), resourceCulture);
		}

		internal static string LocalizedText31()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22644), resourceCulture);
		}

		/// <summary>
		/// This is the first image accessor, with the same key path as the text members but using
		/// GetObject. The cast throws InvalidCastException if the stored object is not a Bitmap. A
		/// null result passes through the cast as null, so callers should handle a null return.
		/// </summary>
		internal static Bitmap ImageResource012()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(22682), resourceCulture);
		}

		/// <summary>
		/// The literal 22694 lies only 12 above the previous one, 22682. This narrow gap is another
		/// case where spacing gives no rule for choosing literals.
		/// </summary>
		internal static Bitmap ImageResource02()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(22694), resourceCulture);
		}

		/// <summary>
		/// A text member sits between image members. The return type cannot be inferred from a
		/// member's position or its literal, only from whether it calls GetString or GetObject.
		/// </summary>
		internal static string LocalizedText322()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(22714), resourceCulture);
		}

		/// <summary>
		/// Like the other image accessors, this passes ResourceStore's object straight back with no
		/// copy made here. Whether two calls give the same instance depends on ResourceStore.
		/// </summary>
		internal static Bitmap ImageResource03()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(22730), resourceCulture);
		}

		internal static Bitmap ImageResource04()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(22760), resourceCulture);
		}

		internal static Bitmap ImageResource052()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(22788), resourceCulture);
		}

		internal static Bitmap ImageResource06()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(22818), resourceCulture);
		}

		internal static Bitmap ImageResource07()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(22856), resourceCulture);
		}

		internal static Bitmap ImageResource08()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(22882), resourceCulture);
		}

		internal static Bitmap ImageResource09()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(22934), resourceCulture);
		}

		/// <summary>
		/// The literal 22984 is followed by 23000 for the next image. Any member added between them
		/// must take a KeyTable literal that names an entry, or the lookup uses whatever name
		/// GetString produces.
		/// </summary>
		internal static Bitmap ImageResource10()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(22984), resourceCulture);
		}

		internal static Bitmap ImageResource11()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(23000), resourceCulture);
		}

		internal static Bitmap ImageResource12()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(23024), resourceCulture);
		}

		/// <summary>
		/// A text accessor placed between image accessors. Any fallback when the key has no entry
		/// for resourceCulture comes from ResourceStore.GetString, not from this method.
		/// </summary>
		internal static string LocalizedText33()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23050), resourceCulture);
		}

		/// <summary>
		/// This image accessor has the same cast behaviour as ImageResource012: an object of the
		/// wrong type raises InvalidCastException at this line rather than later in the caller.
		/// </summary>
		internal static Bitmap ImageResource13()
		{
			return (Bitmap)ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(23066), resourceCulture);
		}

		internal static string LocalizedText342()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23082), resourceCulture);
		}

		internal static string LocalizedText352()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23098), resourceCulture);
		}

		internal static string LocalizedText36()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23118), resourceCulture);
		}

		internal static string LocalizedText37()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23138), resourceCulture);
		}

		internal static string LocalizedText38()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23160), resourceCulture);
		}

		internal static string LocalizedText392()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23186), resourceCulture);
		}

		internal static string LocalizedText40()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23208), resourceCulture);
		}

		internal static string LocalizedText41()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23236), resourceCulture);
		}

		internal static string LocalizedText422()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23268), resourceCulture);
		}

		internal static string LocalizedText43()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23296), resourceCulture);
		}

		internal static string LocalizedText44()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23322), resourceCulture);
		}

		internal static string LocalizedText45()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23352), resourceCulture);
		}

		/// <summary>
		/// The literal jumps by 50, from 23352 to 23402. Entries are identified by literal alone,
		/// so a key's size is not inferred here.
		/// </summary>
		internal static string LocalizedText462()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23402), resourceCulture);
		}

		internal static string LocalizedText47()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23456), resourceCulture);
		}

		internal static string LocalizedText48()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23492), resourceCulture);
		}

		internal static string LocalizedText49()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23518), resourceCulture);
		}

		/// <summary>
		/// The name ends in 2 while LocalizedText51 follows it. Names in this file are not a
		/// running sequence, so members should be found by literal, not by number.
		/// </summary>
		internal static string LocalizedText502()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23558), resourceCulture);
		}

		internal static string LocalizedText51()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23582), resourceCulture);
		}

		internal static string LocalizedText52()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23612), resourceCulture);
		}

		/// <summary>
		/// This is the last accessor in the file, with the highest literal, 23648. A new member
		/// appended after it keeps the ascending order only if its literal is greater.
		/// </summary>
		internal static string LocalizedText53()
		{
			return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(23648), resourceCulture);
		}
	}
}
