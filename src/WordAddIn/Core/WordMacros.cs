/*
 * Wraps common operations on the active Word document behind static members that all read the
 * shared WordApplication field, so that field must be set before any method runs.
 * DisableTrackRevisions and RestoreTrackRevisions form a pair that shares the TrackWasOn flag. The
 * first records whether revision tracking was on and turns it off. The second turns tracking back
 * on only when the flag is set, then clears it. RefreshFieldsAndToc runs its field and
 * table-of-contents updates between that pair, and the remaining methods add bookmarks, read
 * document variables, bind a running COM object and set view options.
 */
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using Utilities;

namespace WordAddIn.Core
{
    [StandardModule]
    sealed class WordMacros
    {
        /// <summary>
        /// Word instance that every method reads ActiveDocument from; it must be assigned before
        /// the first call.
        /// </summary>
        public static Application WordApplication;
        /// <summary>
        /// Set by DisableTrackRevisions and read and cleared by RestoreTrackRevisions; a nested
        /// Disable call would see tracking already off and reset this to false, so the pair must
        /// not be nested.
        /// </summary>
        public static bool TrackWasOn;
        /// <summary>
        /// Default style list that ConfigureTemplatePath falls back to when the document variable
        /// is empty; it is replaced there only when the user confirms a new default.
        /// </summary>
        public static string StyleList;
        /// <summary>
        /// Trimmed pieces of StyleList, rebuilt by ConfigureTemplatePath whenever StyleList is
        /// replaced.
        /// </summary>
        public static string[] InputParts;
        /// <summary>
        /// Holds the object bound by the last successful TryBindActiveObject call; a failed call
        /// leaves it unchanged.
        /// </summary>
        public static object ActiveObject;
        public static string PendingName;
        public static string DefaultName;
        public static bool IsBusy;

        [MethodImpl(MethodImplOptions.NoInlining)]
        static WordMacros()
        {
            StartupHelper.Initialize();
            // Starts with tracking recorded as off, so a Restore call before any Disable call
            // changes nothing.
            TrackWasOn = false;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void RefreshFieldsAndToc()
        {
            var activeDocument = WordApplication.ActiveDocument;
            // Tracking is turned off before any update, and the finally block restores it even
            // when an update throws.
            DisableTrackRevisions();
            try
            {
                activeDocument.Fields.Update();
                IEnumerator enumerator = null;
                try
                {
                    enumerator = activeDocument.TablesOfContents.GetEnumerator();
                    while (enumerator.MoveNext())
                    {
                        var current = (TableOfContents)enumerator.Current;
                        current.Update();
                        // After each table is updated, its tab leader is forced to spaces,
                        // replacing whatever leader it had.
                        current.TabLeader = WdTabLeader.wdTabLeaderSpaces;
                    }
                }
                finally
                {
                    // The enumerator is disposed only when the COM enumerator implements
                    // IDisposable.
                    if (enumerator is IDisposable)
                    {
                        (enumerator as IDisposable).Dispose();
                    }
                }
            }
            finally
            {
                RestoreTrackRevisions();
            }
            // The screen is redrawn after tracking is restored; if an update throws, the exception
            // propagates and this redraw is skipped.
            WordApplication.ScreenRefresh();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void DisableTrackRevisions()
        {
            var activeDocument = WordApplication.ActiveDocument;
            if (activeDocument.TrackRevisions)
            {
                TrackWasOn = true;
                activeDocument.TrackRevisions = false;
                return;
            }

            TrackWasOn = false;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void RestoreTrackRevisions()
        {
            var activeDocument = WordApplication.ActiveDocument;
            if (TrackWasOn)
            {
                activeDocument.TrackRevisions = true;
            }

            // Always cleared, so a second Restore call without a new Disable leaves tracking
            // alone.
            TrackWasOn = false;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static bool TryAddBookmark(string strBookmark)
        {
            bool result;

            var activeDocument = WordApplication.ActiveDocument;
            try
            {
                // Adds a bookmark with the given name at the current selection; any exception from
                // Add, for example for a name Word rejects, is swallowed and reported as false.
                activeDocument.Bookmarks.Add(strBookmark);
                result = true;
            }
            catch (Exception ex)
            {
                // The VB error state is set and then cleared, so Err does not keep holding this
                // exception after the method returns.
                ProjectData.SetProjectError(ex);
                result = false;
                ProjectData.ClearProjectError();
            }
            return result;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static string GetVariableValue(ref string psVarName, ref Document ActiveDoc)
        {
            string result;

            string varValue = null;
            try
            {
                IEnumerator enumerator = null;
                try
                {
                    enumerator = ActiveDoc.Variables.GetEnumerator();
                    while (enumerator.MoveNext())
                    {
                        var variable = (Variable)enumerator.Current;
                        // The comparison is case-sensitive (binary), and the loop keeps scanning
                        // after a match, so the last matching variable wins; when nothing matches,
                        // null is returned.
                        if (Operators.CompareString(variable.Name, psVarName, false) == 0)
                        {
                            varValue = variable.Value;
                        }
                    }
                }
                finally
                {
                    if (enumerator is IDisposable)
                    {
                        (enumerator as IDisposable).Dispose();
                    }
                }
                result = varValue;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                // Any exception while enumerating or reading a value also yields null, the same
                // result as no match, so callers cannot tell the two cases apart.
                result = null;
                ProjectData.ClearProjectError();
            }
            return result;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static bool TryBindActiveObject(string sAppName)
        {
            object appObject = null;
            bool result = false;

            try
            {
                // GetActiveObject looks up a running COM server by its ProgID and throws when none
                // is registered; that case returns false before ActiveObject is touched.
                appObject = Marshal.GetActiveObject(sAppName);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                result = false;
                ProjectData.ClearProjectError();
                return result;
            }

            if (appObject != null)
            {
                ActiveObject = appObject;
                result = true;
            }
            return result;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static bool ConfigureReadingView()
        {
            // Each option is written only when it differs from the wanted value: bookmarks shown,
            // field codes hidden, all marks shown, field shading always on, table gridlines on,
            // and print layout. The method returns false on every path.
            View view = WordApplication.ActiveDocument.ActiveWindow.View;
            if (!view.ShowBookmarks)
            {
                view.ShowBookmarks = true;
            }
            if (view.ShowFieldCodes)
            {
                view.ShowFieldCodes = false;
            }
            if (!view.ShowAll)
            {
                view.ShowAll = true;
            }
            if (view.FieldShading != WdFieldShading.wdFieldShadingAlways)
            {
                view.FieldShading = WdFieldShading.wdFieldShadingAlways;
            }
            if (!view.TableGridlines)
            {
                view.TableGridlines = true;
            }
            if (view.Type != WdViewType.wdPrintView)
            {
                view.Type = WdViewType.wdPrintView;
            }
            view = null;
            return false;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static string GetVariableValueOrEmpty(ref string psVarName, ref Document ActiveDoc)
        {
            IEnumerator enumerator = null;
            // Starts empty, so a missing variable yields an empty string rather than the null that
            // GetVariableValue returns. The loop stops at the first case-sensitive match, and
            // exceptions are not caught here.
            var varValue = "";
            try
            {
                enumerator = ActiveDoc.Variables.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    var variable = (Variable)enumerator.Current;
                    if (Operators.CompareString(variable.Name, psVarName, false) == 0)
                    {
                        varValue = variable.Value;
                        break;
                    }
                }
            }
            finally
            {
                if (enumerator is IDisposable)
                {
                    (enumerator as IDisposable).Dispose();
                }
            }
            return varValue;
        }
    }
}
