/*
 * Provides static helpers that drive Word and PowerPoint through COM interop from an Office
 * add-in, along with many public and private static fields that every caller in the process
 * shares. The static constructor captures the add-in's Word Application once, and the Word helpers
 * act either on that instance or on one passed by reference. ReplaceAllMatches walks the active
 * document with Find from the top and passes the style of each hit to ShowTextForStyle, which asks
 * IsHideableStyle whether to clear the hidden font flag. Other helpers save and restore Word's
 * browse target, switch screen updating, copy page borders between documents, close and delete a
 * document file, and scan PowerPoint slides for two tags.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.Office.Tools.Ribbon;
using System.IO;
using System.Text;
using System.Runtime.InteropServices;
using Microsoft.Office.Interop.Word;
using Document = Microsoft.Office.Interop.Word.Document;
using System.Reflection;
using Microsoft.Office.Interop.PowerPoint;
using System.Linq;
using Microsoft.Office.Core;
using Image = System.Drawing.Image;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

namespace OfficeTools
{
    /// <summary>
    /// All members are static, so each field below holds one value shared by every caller in the
    /// add-in process.
    /// </summary>
    [StandardModule]
    internal sealed class OfficeDocumentTools
    {
        /// <summary>
        /// Runs once, before the first access to any member of the class. The Word Application
        /// taken from the add-in host here is the instance later used by ReplaceAllMatches, the
        /// style helpers, CopySectionBorders and CloseDocumentAndDelete.
        /// </summary>
        static OfficeDocumentTools()
        {
            ProcessedCount = 0;
            CurrentStyleName = null;
            PreviousStyleName = null;
            wordApplication = AddInHost.AddInContainer.ThisAddIn.Application;
            textValue15 = null;
            textValue16 = null;
            textValue17 = null;
            stateFlag6 = false;
            textValue20 = null;
            // Text is looked up by numeric key in ResourceKeys.KeyTable rather than written
            // inline, as it is throughout this class.
            defaultText = ResourceKeys.KeyTable.GetString(39278);
            textValue23 = null;
            // This assignment and the field initializer both create the array, so it holds 16 null
            // entries when first read.
            DocumentSlides = new string[16];
            IsSectionOne = false;
            IsPageSetupDone = false;
        }
        #region "Variables Globales"

        public static string SelectedStyleName;

        public static string SourceFileName;

        public static bool IsHeaderEnabled;

        public static string HeaderText;

        public static string FooterText;

        public static string TargetFilePath;

        public static bool IsOptionSet;

        public static bool KeepFormatting;

        public static bool ShowWarnings;

        public static bool IsRunning;

        public static bool HasErrors;

        public static bool IsSaved;

        public static bool IsTracking;

        public static int ProcessedCount;

        public static string CurrentStyleName;

        public static string PreviousStyleName;

        public static bool IsHiddenTextEnabled;

        public static bool ApplyBorders;

        public static bool ApplyHeaderBorders;

        public static bool ApplyFooterBorders;

        public static string LastSearchText;

        public static string ReplacementText;

        public static string OutputFolder;

        public static string TemplatePath;

        public static string ExcludedStyleName;

        private static Microsoft.Office.Interop.PowerPoint.Application powerPointApplication;

        /// <summary>
        /// The Word instance used by the helpers that take no application parameter; in this class
        /// it is assigned only in the static constructor.
        /// </summary>
        private static Microsoft.Office.Interop.Word.Application wordApplication;

        private static Microsoft.Office.Interop.Word.Document currentDocument;

        private static bool stateFlag1;

        private static bool stateFlag2;

        private static bool stateFlag3;

        private static bool stateFlag4;

        private static bool stateFlag5;

        private static string textValue1;

        private static string textValue2;

        private static string textValue3;

        private static string textValue4;

        private static string textValue5;

        private static string textValue6;

        private static string textValue7;

        private static string textValue8;

        private static string textValue9;

        private static string textValue10;

        private static string textValue11;

        private static string textValue12;

        private static int counter1;

        private static int counter2;

        private static int counter3;

        private static int counter4;

        private static object objectValue1;

        private static object objectValue2;

        private static string textValue13;

        private static string textValue14;

        private static string textValue15;

        private static string textValue16;

        private static string textValue17;

        private static bool stateFlag6;

        private static string textValue18;

        private static string textValue19;

        private static string textValue20;

        private static string defaultText;

        private static string textValue21;

        private static string textValue22;

        private static int counter5;

        private static string textValue23;

        #endregion

        #region "Miscelaneos"

        /// <summary>
        /// Written by SaveBrowserTarget and read by RestoreBrowserTarget; the field is a long, but
        /// Save only stores int values, which keeps the checked cast in Restore in range.
        /// </summary>
        public static long SavedBrowserTarget;

        public static string[] DocumentSlides = new string[16];

        public static string ProjectName;

        public static string AuthorName;

        public static string CompanyName;

        public static string LicenseKey;

        public static int RetryCount;

        public static bool IsTrialMode;

        public static string ProductVersion;

        public static string UserEmail;

        public static string UserName;

        public static bool IsRegistered;

        public static bool IsActivated;

        public static bool IsUpdateAvailable;

        public static bool IsValidated;

        public static bool IsLoggingEnabled;

        public static object LastResult;

        public static bool IsCancelled;

        public static bool IsSlideTagged;

        public static bool IsFirstRun;

        public static bool IsSectionOne = false;

        public static bool IsPageSetupDone = false;

        #endregion

        #region "Apus - MACROS INTERNAS"

        private static string macroText1;

        private static string macroText2;

        private static string macroText3;

        private static string macroText4;

        private static string macroText5;

        private static Microsoft.Office.Interop.Word.Document macroDocument;

        private static Microsoft.Office.Interop.Word.Range macroRange;

        #endregion

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void CloseDocumentAndDelete(ref Microsoft.Office.Interop.Word.Document document, ref Microsoft.Office.Interop.Word.Range range)
        {
            // The path is read before Close because the document object can no longer be queried
            // once it is closed.
            string fullName = document.FullName;
            ((Microsoft.Office.Interop.Word._Document)document).Close(WdSaveOptions.wdDoNotSaveChanges, Missing.Value, Missing.Value);
            // Both parameters are passed by reference, so the caller's own variables are cleared
            // as well and cannot be used on the closed document.
            document = null;
            range = null;
            // The file is deleted only after Close, since Word keeps an open document's file in
            // use; changes were discarded, so nothing of the document is kept.
            File.Delete(fullName);
            // Screen updating is turned back on for the shared Word instance whatever its state
            // was before this call.
            EnableScreenUpdating(ref wordApplication);
        }

        /// <summary>
        /// Copies the page border of the source document's first section onto one section of the
        /// target. It then applies fixed spacing and page rules, and makes the source's bottom
        /// border Word's default border.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private static void CopySectionBorders(Microsoft.Office.Interop.Word.Document source, Microsoft.Office.Interop.Word.Document target, int sectionIndex)
        {
            try
            {
                // sectionIndex is 1-based, as Word collections are; an index past the target's
                // section count raises a COM error that lands in the catch below.
                Microsoft.Office.Interop.Word.Section section = target.Sections[sectionIndex];
                Microsoft.Office.Interop.Word.Border leftBorder;
                Microsoft.Office.Interop.Word.Border rightBorder;
                Microsoft.Office.Interop.Word.Border topBorder;
                Microsoft.Office.Interop.Word.Border bottomBorder;
                Microsoft.Office.Interop.Word.Borders borders;
                Microsoft.Office.Interop.Word.Options options;
                leftBorder = section.Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft];
                // A side is copied only when the source side has a line; a source side with no
                // line leaves that side of the target as it was rather than clearing it.
                if (source.Sections[1].Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft].LineStyle != WdLineStyle.wdLineStyleNone)
                {
                    leftBorder.LineStyle = source.Sections[1].Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft].LineStyle;
                    leftBorder.LineWidth = source.Sections[1].Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft].LineWidth;
                    leftBorder.Color = source.Sections[1].Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft].Color;
                }
                leftBorder = null;
                rightBorder = section.Borders[WdBorderType.wdBorderRight];
                if (source.Sections[1].Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderRight].LineStyle != WdLineStyle.wdLineStyleNone)
                {
                    rightBorder.LineStyle = source.Sections[1].Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderRight].LineStyle;
                    rightBorder.LineWidth = source.Sections[1].Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderRight].LineWidth;
                    rightBorder.Color = source.Sections[1].Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderRight].Color;
                }
                rightBorder = null;
                topBorder = section.Borders[WdBorderType.wdBorderTop];
                if (source.Sections[1].Borders[WdBorderType.wdBorderTop].LineStyle != WdLineStyle.wdLineStyleNone)
                {
                    topBorder.LineStyle = source.Sections[1].Borders[WdBorderType.wdBorderTop].LineStyle;
                    topBorder.LineWidth = source.Sections[1].Borders[WdBorderType.wdBorderTop].LineWidth;
                    topBorder.Color = source.Sections[1].Borders[WdBorderType.wdBorderTop].Color;
                }
                topBorder = null;
                bottomBorder = section.Borders[WdBorderType.wdBorderBottom];
                if (source.Sections[1].Borders[WdBorderType.wdBorderBottom].LineStyle != WdLineStyle.wdLineStyleNone)
                {
                    bottomBorder.LineStyle = source.Sections[1].Borders[WdBorderType.wdBorderBottom].LineStyle;
                    bottomBorder.LineWidth = source.Sections[1].Borders[WdBorderType.wdBorderBottom].LineWidth;
                    bottomBorder.Color = source.Sections[1].Borders[WdBorderType.wdBorderBottom].Color;
                }
                bottomBorder = null;
                borders = section.Borders;
                // The distances below are in points measured from the page edge, so each border
                // sits 24 points, a third of an inch, inside every edge.
                borders.DistanceFrom = Microsoft.Office.Interop.Word.WdBorderDistanceFrom.wdBorderDistanceFromPageEdge;
                borders.AlwaysInFront = true;
                borders.SurroundHeader = true;
                borders.SurroundFooter = true;
                borders.JoinBorders = false;
                borders.DistanceFromTop = 24f;
                borders.DistanceFromLeft = 24f;
                borders.DistanceFromBottom = 24f;
                borders.DistanceFromRight = 24f;
                borders.Shadow = false;
                borders.EnableFirstPageInSection = true;
                // Section 1 shows its border only on its first page; for any other index, for
                // example 2, every page of that section gets the border.
                if (sectionIndex == 1)
                {
                    borders.EnableOtherPagesInSection = false;
                }
                else
                {
                    borders.EnableOtherPagesInSection = true;
                }
                borders = null;
                // These are application-wide Word options, so the source's bottom line style,
                // width and color become the default for later border commands in any document,
                // not only the target.
                options = wordApplication.Options;
                if (source.Sections[1].Borders[WdBorderType.wdBorderBottom].LineStyle != WdLineStyle.wdLineStyleNone)
                {
                    options.DefaultBorderLineStyle = source.Sections[1].Borders[WdBorderType.wdBorderBottom].LineStyle;
                    options.DefaultBorderLineWidth = source.Sections[1].Borders[WdBorderType.wdBorderBottom].LineWidth;
                    options.DefaultBorderColor = source.Sections[1].Borders[WdBorderType.wdBorderBottom].Color;
                }
                options = null;
            }
            catch (System.Exception ex)
            {
                // A failure at any step is shown in a message box as a resource prefix plus the
                // exception message and then cleared; the method still returns normally, so
                // callers get no signal that the copy stopped partway.
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(ResourceKeys.KeyTable.GetString(40718) + ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, brariVel.ThisAddIn.ALVOVOVersion);
                Information.Err().Clear();
                ProjectData.ClearProjectError();
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void MoveCursorToStart(ref Microsoft.Office.Interop.Word.Application application)
        {
            // The discarded read of ActiveDocument is kept because Word raises an error for it
            // when no document is open, so the call fails before the selection moves.
            _ = application.ActiveDocument;
            Microsoft.Office.Interop.Word.Selection selection = application.Selection;
            object unit = Microsoft.Office.Interop.Word.WdUnits.wdStory;
            object Extend = System.Reflection.Missing.Value;
            // wdStory with a missing Extend argument moves the insertion point to the start of the
            // main text without extending the selection.
            selection.HomeKey(ref unit, ref Extend);
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void SaveBrowserTarget(ref Microsoft.Office.Interop.Word.Application application)
        {
            // The enum is stored as its int value so that RestoreBrowserTarget can assign it back
            // later.
            SavedBrowserTarget = (int)application.Browser.Target;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void RestoreBrowserTarget(ref Microsoft.Office.Interop.Word.Application application)
        {
            // A call made before any SaveBrowserTarget writes 0, the field's default. A value
            // outside the int range, placed directly in the public field, throws OverflowException
            // from the checked cast.
            application.Browser.Target = (WdBrowseTarget)checked((int)SavedBrowserTarget);
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void DisableScreenUpdating(ref Microsoft.Office.Interop.Word.Application application)
        {
            // Word leaves updating off until it is set back to true, as EnableScreenUpdating,
            // CloseDocumentAndDelete and ReplaceAllMatches do.
            application.ScreenUpdating = false;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void EnableScreenUpdating(ref Microsoft.Office.Interop.Word.Application application)
        {
            application.ScreenUpdating = true;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static bool FileExists(ref string path)
        {
            bool exists = default(bool);
            try
            {

                // File.Exists returns false rather than throwing for a null, empty or inaccessible
                // path, so the catch is a fallback that also yields false; the ref argument is
                // never changed.
                if (System.IO.File.Exists(path))
                {
                    exists = true;
                }
            }
            catch (System.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                exists = false;
                ProjectData.ClearProjectError();
            }
            return exists;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static object ReplaceAllMatches()
        {
            // Screen updating stays off for the whole search loop and is switched back on after
            // the cursor returns to the top.
            wordApplication.ScreenUpdating = false;
            Microsoft.Office.Interop.Word.Selection selection = wordApplication.Selection;
            object unit = Microsoft.Office.Interop.Word.WdUnits.wdStory;
            object Extend = System.Reflection.Missing.Value;
            // Starting at the top of the story means each match in the main text is reached in
            // document order.
            selection.HomeKey(ref unit, ref Extend);
            bool done = false;
            while (!done)
            {
                var FindObject = wordApplication.Selection.Find;
                FindObject.ClearFormatting();
                FindObject.Text = ResourceKeys.KeyTable.GetString(41666);
                FindObject.Replacement.Text = "";
                FindObject.Forward = true;
                // wdFindStop ends the search at the end of the document instead of wrapping, which
                // is what lets Found turn false and ends the loop.
                FindObject.Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindStop;
                Extend = Missing.Value;
                unit = Missing.Value;
                object Format = Missing.Value;
                object MatchCase = Missing.Value;
                object MatchWholeWord = Missing.Value;
                object MatchWildcards = Missing.Value;
                object MatchSoundsLike = Missing.Value;
                object MatchAllWordForms = Missing.Value;
                object Replace = Missing.Value;
                object ReplaceWith = Missing.Value;
                object Font = Missing.Value;
                object Highlight = Missing.Value;
                object StyleName = Missing.Value;
                object Direction = Missing.Value;
                object MatchControl = Missing.Value;
                // All fifteen arguments are Missing and are passed by position regardless of the
                // local names. The search therefore uses only the Text, Forward and Wrap set
                // above, and it replaces nothing.
                FindObject.Execute(ref Extend, ref unit, ref Format, ref MatchCase, ref MatchWholeWord, ref MatchWildcards, ref MatchSoundsLike, ref MatchAllWordForms, ref Replace, ref ReplaceWith, ref Font, ref Highlight, ref StyleName, ref Direction, ref MatchControl);
                if (wordApplication.Selection.Find.Found)
                {
                    // The local name of the found selection's style decides whether
                    // ShowTextForStyle unhides the text.
                    ShowTextForStyle(((Microsoft.Office.Interop.Word.Style)wordApplication.Selection.Style).NameLocal);
                    Microsoft.Office.Interop.Word.Selection foundSelection = wordApplication.Selection;
                    // Collapsing to the end makes the next Execute start after this hit; without
                    // it the same match would be found again on every pass. If ShowTextForStyle
                    // selected a table cell, the search resumes after that cell.
                    Direction = Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd;
                    foundSelection.Collapse(ref Direction);
                }
                else
                {
                    done = true;
                }
            }
            Microsoft.Office.Interop.Word.Selection endSelection = wordApplication.Selection;
            object endUnit = Microsoft.Office.Interop.Word.WdUnits.wdStory;
            object endExtend = System.Reflection.Missing.Value;
            endSelection.HomeKey(ref endUnit, ref endExtend);
            // The browse target is set to page here rather than restored from SavedBrowserTarget.
            wordApplication.Browser.Target = Microsoft.Office.Interop.Word.WdBrowseTarget.wdBrowsePage;
            wordApplication.ScreenUpdating = true;
            System.Windows.Forms.MessageBox.Show(App.Resources.Resources2.StringResource934(), "" + brariVel.ThisAddIn.ALVOVOVersion, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk);
            // Every path that completes the loop returns true, boxed as object.
            return true;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private static void HideTextForStyle(string styleName)
        {
            bool isMatch = default(bool);
            // Hides the current selection only when styleName is in the IsHideableStyle list; a
            // Hidden value of -1 is Word's true.
            IsHideableStyle(ref isMatch, styleName);
            if (isMatch)
            {
                // Inside a table the selection is widened to its first cell, so the whole content
                // of that cell is hidden rather than only the selected text.
                if (Conversions.ToBoolean(wordApplication.Selection.get_Information(Microsoft.Office.Interop.Word.WdInformation.wdWithInTable)))
                {
                    wordApplication.Selection.Cells[1].Select();
                }
                wordApplication.Selection.Range.Font.Hidden = -1;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private static void ShowTextForStyle(string styleName)
        {
            bool isMatch = default(bool);
            // The mirror of HideTextForStyle: the same style check and table-cell widening, but a
            // value of 0 clears the hidden flag.
            IsHideableStyle(ref isMatch, styleName);
            if (isMatch)
            {
                if (Conversions.ToBoolean(wordApplication.Selection.get_Information(Microsoft.Office.Interop.Word.WdInformation.wdWithInTable)))
                {
                    wordApplication.Selection.Cells[1].Select();
                }
                wordApplication.Selection.Font.Hidden = 0;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private static void IsHideableStyle(ref bool result, string styleName)
        {
            // result is reset to false first, so a value the caller passed in never survives when
            // no name matches.
            result = false;
            // Keys for 35 style names held in ResourceKeys.KeyTable; each is fetched again on
            // every call.
            int[] styleKeys = new int[]
            {
                41674, 41714, 41744, 41768, 41792, 41816, 41840, 41864, 40348,
                41888, 41926, 41956, 41992, 42022, 42060, 42106, 42142, 42178,
                42216, 40426, 42258, 42294, 42352, 42396, 42444, 42468, 42504,
                42530, 42568, 42608, 40382, 42636, 42676, 42706, 42744
            };
            foreach (int styleKey in styleKeys)
            {
                // CompareString with false is a binary, case-sensitive comparison, and the loop
                // stops at the first match; a null styleName compares equal to an empty string.
                if (Operators.CompareString(styleName, ResourceKeys.KeyTable.GetString(styleKey), false) == 0)
                {
                    result = true;
                    return;
                }
            }
        }

        /// <summary>
        /// Returns true if any slide has a non-empty value for either of two tags whose names come
        /// from resource strings; PowerPoint returns an empty string for a tag that is not set.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private static bool HasTaggedSlides(ref Microsoft.Office.Interop.PowerPoint.Presentation presentation)
        {
            bool isTagged = false;
            {
                int loopTo = presentation.Slides.Count;
                // Slides are 1-based, and the loop visits every slide even after a hit; a
                // presentation with no slides gives false.
                for (int index = 1; index <= loopTo; index++)
                {
                    if ( Operators.CompareString(presentation.Slides[index].Tags[( ResourceKeys.KeyTable.GetString(31780))], "", false) != 0)
                    {
                        isTagged = true;
                    }
                    if ( Operators.CompareString(presentation.Slides[index].Tags[( ResourceKeys.KeyTable.GetString(31794))], "", false) != 0)
                    {
                        isTagged = true;
                    }
                }
            }

            return isTagged;
        }

    }
}
