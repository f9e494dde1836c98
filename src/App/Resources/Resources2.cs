/*
 * Exposes the application's embedded images and text as typed static accessors over one
 * ResourceManager that is created on first use. Each resource accessor gets its key by passing a
 * fixed integer to ResourceKeys.KeyTable.GetString, then asks ResourceStore for that key under the
 * culture held in resourceCulture. Images come back through GetObject followed by a cast to
 * Bitmap, and text comes back through GetString. ResourceStore builds the manager from the key at
 * index 0 and the assembly containing Resources2, and all later lookups reuse it. Culture is
 * shared by every accessor, so assigning it once changes the language of every later lookup, and
 * leaving it null defers to the calling thread's UI culture.
 */
namespace App.Resources { 
    [Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::Microsoft.VisualBasic.HideModuleNameAttribute()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")]
    internal sealed partial class Resources2 {
        
        /// <summary>
        /// Cached manager shared by every accessor. It stays null until ResourceStore is first read
        /// and is never reset, so the base name and assembly chosen at that moment apply for the
        /// rest of the process.
        /// </summary>
        private static global::System.Resources.ResourceManager resourceManager;
        
        /// <summary>
        /// Culture passed to every lookup. It defaults to null, which ResourceManager treats as the
        /// calling thread's CultureInfo.CurrentUICulture, so while it is unset each thread resolves
        /// resources in its own UI language.
        /// </summary>
        private static global::System.Globalization.CultureInfo resourceCulture;
        
        /// <summary>
        /// EditorBrowsableState.Advanced hides this member from default IntelliSense lists without
        /// limiting access, so code can still reach the raw manager for a resource that has no
        /// typed accessor here.
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Resources.ResourceManager ResourceStore {
            // NoInlining stops the JIT from folding this getter into its callers. The same
            // attribute appears on every accessor in the class.
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get {
                // This null test alone decides whether a manager is built. ReferenceEquals
                // compares identity, so no user-defined equality can affect the outcome, and once
                // the field is set the branch is skipped on every later call.
                if (object.ReferenceEquals(resourceManager, null)) {
                    // The base name is the key-table entry at index 0 and the assembly is the one
                    // that holds Resources2. The manager searches that assembly's manifest
                    // resources and its culture satellites. A bad base name does not fail at this
                    // point: ResourceManager throws MissingManifestResourceException at the first
                    // lookup instead.
                    global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager(ResourceKeys.KeyTable.GetString(0), typeof(Resources2).Assembly);
                    // The manager is fully constructed in the local before it is stored, so the
                    // field goes directly from null to a usable instance.
                    resourceManager = temp;
                }
                // Every accessor goes through this getter rather than the field, which guarantees
                // the manager exists before any lookup runs.
                return resourceManager;
            }
        }
        
        /// <summary>
        /// Reads return the last assigned value, null by default. An assignment affects only later
        /// lookups, but it affects all of them at once, because every accessor reads the same
        /// static field.
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Globalization.CultureInfo Culture {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get {
                return resourceCulture;
            }
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set {
                // No check is made, so null is accepted and restores the fallback to the current
                // UI culture. For example, setting fr-CA makes ResourceManager try fr-CA, then fr,
                // then the neutral resources embedded in the main assembly.
                resourceCulture = value;
            }
        }
        
        /// <summary>
        /// Loads an image: the key table turns index 44 into a key, ResourceStore fetches the
        /// object for that key under resourceCulture, and the result is cast to Bitmap.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource44() {
            // GetObject returns null when no resource set in the fallback chain holds the key. The
            // cast below then passes that null through to the caller instead of throwing.
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(44), resourceCulture);
            // A stored value of any other type makes this direct cast throw InvalidCastException,
            // whereas an as-cast would return null.
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Same lookup with index 60. Each call performs a fresh lookup, because nothing beyond the
        /// manager is cached in this class.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource60() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(60), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Differs from its neighbours only in the index, 120. Changing that constant points the
        /// accessor at a different key without any other edit.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource120() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(120), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 164. Whichever accessor runs first pays the cost of building the manager inside
        /// ResourceStore.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource164() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(164), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 210. If Culture names a culture whose satellite lacks this key, the lookup falls
        /// back to the neutral resources, so a culture only needs its own copy when the image
        /// differs.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource210() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(210), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 270. A null result here means the key is absent from every culture in the fallback
        /// chain.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource270() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(270), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 320. The culture is read at call time, not when the manager was created, so the
        /// image can change between calls if Culture is reassigned.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource320() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(320), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Exposed as a get-only property rather than a method, but its getter does the same lookup
        /// as the Bitmap methods, using index 358, and it repeats that lookup on every read.
        /// </summary>
        internal static global::System.Drawing.Bitmap About {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get {
                // resourceCulture is read on each access, so two reads of About separated by a
                // change to Culture can return images from different cultures.
                object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(358), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        /// Text accessors differ from the image ones only in calling GetString, which already
        /// returns a string, so no cast is needed.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource372() {
            // GetString returns null for a missing key and throws InvalidOperationException if the
            // stored value exists but is not a string.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(372), resourceCulture);
        }
        
        /// <summary>
        /// Index 410. The Bitmap is returned exactly as ResourceStore produces it; this class does
        /// not convert or resize it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource410() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(410), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 430. Because Bitmap derives from System.Drawing.Image, callers can pass the result
        /// wherever an Image is expected.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource430() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(430), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 454. Because a missing key yields null, code that draws this image directly should
        /// handle that case.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource454() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(454), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// With Culture left null, this text follows the calling thread's CurrentUICulture, so two
        /// threads with different UI cultures can get different text from the same call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource476() {
            // The key is recomputed by ResourceKeys.KeyTable on every call rather than being
            // stored in this class.
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(476), resourceCulture);
        }

        /// <summary>
        /// Index 504. The text is returned unchanged, and any formatting is left to the caller.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource504() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(504), resourceCulture);
        }

        /// <summary>
        /// Index 532. Images use the same shared culture as the text accessors, so images and
        /// strings switch language together when Culture changes.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource532() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(532), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 550. The index is a compile-time constant, so the key changes only if the key
        /// table's output for 550 changes.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource550() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(550), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 572. The cast applies to whatever the resolved culture supplies, so if one
        /// satellite stores a non-bitmap under this key, the call fails only under that culture.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource572() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(572), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 608. No setup call is needed: touching any accessor is enough, because
        /// ResourceStore creates the manager on demand.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource608() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(608), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 628. The call behaves the same whether or not Culture was ever assigned; only the
        /// set of resource sets searched differs.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource628() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(628), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 650. The accessor has no parameters, so its result depends only on the key-table
        /// output and the current value of Culture.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource650() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(650), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 666, with the same null-on-missing and throw-on-wrong-type behaviour as the other
        /// image accessors.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource666() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(666), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 678. The lookup goes through ResourceStore, never the field, so it is valid even
        /// if it is the first call into the class.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource678() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(678), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 694. Exceptions from the manager, such as a missing manifest resource, propagate
        /// unchanged, because nothing here catches them.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource694() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(694), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Get-only property using index 716. Like About, it has no setter, so this class offers no
        /// way to replace the image.
        /// </summary>
        internal static global::System.Drawing.Bitmap Buy {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get {
                object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(716), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        /// Index 726. The image lookup follows the same fallback chain as every other accessor.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource726() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(726), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 746. The method is internal, so only code in this assembly can call it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource746() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(746), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 762. Repeated calls re-query the manager, so a Culture change between calls is
        /// honoured.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource762() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(762), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 776. The result can be null, as with the other image accessors.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource776() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(776), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 804. The cast fails with InvalidCastException if the value stored under the key is
        /// not a bitmap.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource804() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(804), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 828. This is the last image accessor before the text accessors.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource828() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(828), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 840. For example, with Culture set to de-DE, the lookup tries de-DE, then de, then
        /// neutral, and returns the first text it finds.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource840() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(840), resourceCulture);
        }
        
        /// <summary>
        /// Index 896. Text, unlike the images, needs no cast because GetString is already typed.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource896() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(896), resourceCulture);
        }
        
        /// <summary>
        /// Index 934. A key that exists but holds a non-string value throws here rather than
        /// returning null.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource934() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(934), resourceCulture);
        }
        
        /// <summary>
        /// Index 980. The text is resolved against resourceCulture at the moment of the call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource980() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(980), resourceCulture);
        }
        
        /// <summary>
        /// Index 1018. Callers receive the stored text as is; nothing is trimmed or formatted.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1018() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1018), resourceCulture);
        }
        
        /// <summary>
        /// Index 1064. Returns null if no culture in the chain defines the key.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1064() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1064), resourceCulture);
        }
        
        /// <summary>
        /// Index 1092. The same culture rule applies as in every other accessor.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1092() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1092), resourceCulture);
        }
        
        /// <summary>
        /// Index 1122. The key is fetched from the key table on each call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1122() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1122), resourceCulture);
        }
        
        /// <summary>
        /// Index 1152. The lookup shares the single manager built by ResourceStore.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1152() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1152), resourceCulture);
        }
        
        /// <summary>
        /// Index 1182. Language is selected only through Culture or the thread's UI culture.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1182() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1182), resourceCulture);
        }
        
        /// <summary>
        /// Index 1222. There is no per-call culture argument; changing language requires setting
        /// Culture.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1222() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1222), resourceCulture);
        }
        
        /// <summary>
        /// Index 1262. If the manager cannot find its base resources, the
        /// MissingManifestResourceException it throws reaches the caller.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1262() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1262), resourceCulture);
        }
        
        /// <summary>
        /// Index 1298. Each call performs a new lookup, so reassigning Culture takes effect at
        /// once.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1298() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1298), resourceCulture);
        }
        
        /// <summary>
        /// Index 1336. Null is a possible result, so callers that concatenate it should allow for
        /// that.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1336() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1336), resourceCulture);
        }
        
        /// <summary>
        /// Index 1366. The result is independent of which accessor created the manager.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1366() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1366), resourceCulture);
        }
        
        /// <summary>
        /// Index 1404. The lookup has no side effects on shared state other than the manager's own
        /// internal caching.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1404() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1404), resourceCulture);
        }

        /// <summary>
        /// Index 1422. It uses the same code path as the other text accessors.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1422() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1422), resourceCulture);
        }
        
        /// <summary>
        /// Index 1478. The neutral resources serve as the final fallback.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1478() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1478), resourceCulture);
        }
        
        /// <summary>
        /// Index 1538. Behaviour is fixed by the key-table output and the culture.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1538() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1538), resourceCulture);
        }
        
        /// <summary>
        /// Index 1592. The value returned is typed as string, and no conversion is applied.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1592() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1592), resourceCulture);
        }
        
        /// <summary>
        /// Index 1630. A missing key gives null, not an exception.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1630() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1630), resourceCulture);
        }
        
        /// <summary>
        /// Index 1678. A stored value that is not text throws InvalidOperationException.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1678() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1678), resourceCulture);
        }

        /// <summary>
        /// Index 1724. The lookup reads the static culture field directly.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1724() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1724), resourceCulture);
        }

        /// <summary>
        /// Index 1778. It shares the manager with every accessor above.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1778() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1778), resourceCulture);
        }
        
        /// <summary>
        /// Index 1802. Results vary only with Culture or the thread's UI culture.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1802() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1802), resourceCulture);
        }
        
        /// <summary>
        /// Index 1842. The key is recomputed on every call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1842() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1842), resourceCulture);
        }
        
        /// <summary>
        /// Index 1898. The text is returned without alteration.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1898() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1898), resourceCulture);
        }
        
        /// <summary>
        /// Index 1930. It follows the same fallback chain as the other text accessors.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1930() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1930), resourceCulture);
        }
        
        /// <summary>
        /// Index 1952. This is the last text accessor; the two image accessors below complete the
        /// class.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static string StringResource1952() {
            return ResourceStore.GetString(ResourceKeys.KeyTable.GetString(1952), resourceCulture);
        }
        
        /// <summary>
        /// Index 1972. Like the other image accessors, it returns null for a missing key and throws
        /// for a non-bitmap value.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource1972() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(1972), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
        
        /// <summary>
        /// Index 1998. Because it uses the same shared culture and manager as every other accessor,
        /// it always reflects the latest assignment to Culture.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static global::System.Drawing.Bitmap BitmapResource1998() {
            object obj = ResourceStore.GetObject(ResourceKeys.KeyTable.GetString(1998), resourceCulture);
            return ((global::System.Drawing.Bitmap)(obj));
        }
    }
}
