/*
 * Template maintenance commands for the active Word document, built on the shared state in
 * WordMacros. ImportTemplateStyles opens a master document hidden from a folder chosen by UI
 * language and copies its in-use styles whose local names carry a fixed prefix into the active
 * document. ConfigureTemplatePath lets the user edit the style list held in a document variable,
 * optionally saves that list as the default in a private profile file, checks that each listed
 * style exists, and then updates list styles. ApplyListTemplateToSelection reapplies the current
 * paragraph's list template and can push it to styles. PasteClipboardText replaces the selection
 * with clipboard text.
 */
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using App.Resources;
using ResourceKeys;
using WordAddIn.Core;
using brariVel;

namespace WordAddIn.Templates
{
    [StandardModule]
    sealed partial class TemplateTools
    {
        [MethodImpl(MethodImplOptions.NoInlining)]
        public static bool ImportTemplateStyles()
        {
            bool result;
            Document document = null;
            Style style;
            string masterFolder;
            // The UI language ID, not the editing language, picks the master subfolder.
            int languageId = WordMacros.WordApplication.LanguageSettings.get_LanguageID(Microsoft.Office.Core.MsoAppLanguageID.msoLanguageIDUI);

            ProjectData.ClearProjectError();
            try
            {
                // Only IDs 1034 and 1036 get a folder named by the number itself; for example,
                // 1036 gives ALVOVOMasters followed by "1036". Every other UI language falls back
                // to a fixed suffix from KeyTable.
                if (languageId == 1034 || languageId == 1036)
                {
                    masterFolder = ThisAddIn.ALVOVOMasters + Conversions.ToString(languageId);
                }
                else
                {
                    masterFolder = ThisAddIn.ALVOVOMasters + KeyTable.GetString(44216);
                }
                // The KeyTable suffix is appended only when the path does not already end with it,
                // so it is never doubled.
                if (!masterFolder.EndsWith(KeyTable.GetString(39452)))
                {
                    masterFolder += KeyTable.GetString(39452);
                }

                object fileName = masterFolder + Resources2.LocalizedText7140();
                object missing = Missing.Value;
                object addToRecentFiles = false;
                object visible = false;
                // The master is opened with AddToRecentFiles and Visible both false, so it appears
                // neither in the recent-file list nor as a visible window.
                document = WordMacros.WordApplication.Documents.Open(ref fileName, ref missing, ref missing, ref addToRecentFiles, ref missing, ref missing, ref missing, ref missing, ref missing, ref missing, ref missing, ref visible, ref missing, ref missing, ref missing, ref missing);

                IEnumerator enumerator = null;
                try
                {
                    enumerator = document.Styles.GetEnumerator();
                    while (enumerator.MoveNext())
                    {
                        style = (Style)enumerator.Current;
                        // Only styles that are in use in the master and whose local name starts
                        // with the KeyTable prefix are copied. OrganizerCopy takes file names, so
                        // both documents are addressed by FullName.
                        if (style.InUse && style.NameLocal.StartsWith(KeyTable.GetString(44228)))
                        {
                            WordMacros.WordApplication.Application.OrganizerCopy(document.FullName, WordMacros.WordApplication.ActiveDocument.FullName, style.NameLocal, WdOrganizerObject.wdOrganizerObjectStyles);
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

                // The master is closed without saving, and the user's document is activated again
                // before true is returned.
                object saveChanges = WdSaveOptions.wdDoNotSaveChanges;
                object originalFormat = Missing.Value;
                object routeDocument = Missing.Value;
                ((_Document)document).Close(ref saveChanges, ref originalFormat, ref routeDocument);
                WordMacros.WordApplication.ActiveDocument.Activate();
                Information.Err().Clear();
                document = null;
                result = true;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                // Any failure is shown with the VB error description. If the master was opened, it
                // is closed with all Close arguments missing, unlike the explicit do-not-save
                // option on the success path.
                Interaction.MsgBox(Information.Err().Description, MsgBoxStyle.OkOnly, null);
                Information.Err().Clear();
                if (document != null)
                {
                    object routeDocument = Missing.Value;
                    object originalFormat = Missing.Value;
                    object saveChanges = Missing.Value;
                    ((_Document)document).Close(ref saveChanges, ref originalFormat, ref routeDocument);
                }
                result = false;
                ProjectData.ClearProjectError();
            }

            return result;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static bool ConfigureTemplatePath()
        {
            bool listStyleUpdated = false;
            string stylename;
            // The view is configured first, and its return value is ignored.
            WordMacros.ConfigureReadingView();
            string varName = KeyTable.GetString(44262);
            var activeDocument = WordMacros.WordApplication.ActiveDocument;
            // The document variable takes priority. An empty result falls back to
            // WordMacros.StyleList; under VB string comparison, null and an empty string are
            // treated as equal.
            string styleList = WordMacros.GetVariableValue(ref varName, ref activeDocument);
            if (Operators.CompareString(styleList, "", false) == 0)
            {
                styleList = WordMacros.StyleList;
            }
            string enteredList = Interaction.InputBox(Resources2.StringResource1724(), ThisAddIn.ALVOVOVersion, styleList, -1, -1);
            // A cancelled or blank InputBox both return an empty string, which equals null under
            // CompareString, so either case shows a warning and nothing is saved.
            if (Operators.CompareString(enteredList, null, false) == 0)
            {
                Interaction.MsgBox(Resources2.StringResource1018(), MsgBoxStyle.Exclamation, ThisAddIn.ALVOVOVersion);
            }
            else
            {
                varName = KeyTable.GetString(44262);
                activeDocument = WordMacros.WordApplication.ActiveDocument;
                // The entered text is stored in the document variable before any style check, so
                // it stays saved even if a style later turns out to be missing.
                WordMacros.SetVariableValue(ref varName, ref enteredList, ref activeDocument);
                styleList = enteredList;
                // The user is asked only when the entry differs from the current default; &&
                // short-circuits, so an unchanged list brings no prompt.
                if (Operators.CompareString(enteredList, WordMacros.StyleList, false) != 0 && Interaction.MsgBox(KeyTable.GetString(44292), MsgBoxStyle.YesNo, ThisAddIn.ALVOVOVersion) == MsgBoxResult.Yes)
                {
                    // A Yes writes the list into the private profile file under ALVOVOMasters and
                    // updates StyleList and InputParts in memory, so later calls fall back to the
                    // new list.
                    WordMacros.WordApplication.System.set_PrivateProfileString(ThisAddIn.ALVOVOMasters + KeyTable.GetString(44448), KeyTable.GetString(44478), KeyTable.GetString(44492), enteredList);
                    WordMacros.StyleList = enteredList;
                    // Each part is trimmed in place; for example, "A  S  B" split on separator S
                    // gives "A  " and "  B", which become "A" and "B".
                    WordMacros.InputParts = Strings.Split(enteredList, KeyTable.GetString(44502), -1, CompareMethod.Binary);
                    int lastPartIndex = Information.UBound(WordMacros.InputParts, 1);
                    for (int i = 0; i <= lastPartIndex; i = checked(i + 1))
                    {
                        WordMacros.InputParts[i] = Strings.Trim(WordMacros.InputParts[i]);
                    }
                }
                // The list is split again from the entered text, whether or not the default was
                // updated.
                string[] styleNames = Strings.Split(styleList, KeyTable.GetString(44502), -1, CompareMethod.Binary);
                int lastNameIndex = Information.UBound(styleNames, 1);
                for (int i = 0; i <= lastNameIndex; i = checked(i + 1))
                {
                    styleNames[i] = Strings.Trim(styleNames[i]);
                    stylename = styleNames[i];
                    // Two names from KeyTable skip the existence check.
                    if (Operators.CompareString(stylename, KeyTable.GetString(35992), false) == 0 | Operators.CompareString(stylename, KeyTable.GetString(35738), false) == 0)
                    {
                        continue;
                    }
                    activeDocument = WordMacros.WordApplication.ActiveDocument;
                    // The first missing style stops the command with a warning that names it; no
                    // list style has been changed at that point.
                    if (!StyleExists(ref activeDocument, stylename))
                    {
                        Interaction.MsgBox(Resources2.StringResource1898() + KeyTable.GetString(31632) + stylename + KeyTable.GetString(34850) + Resources2.StringResource1298() + KeyTable.GetString(38578) + Resources2.StringResource1802(), MsgBoxStyle.Exclamation, ThisAddIn.ALVOVOVersion);
                        return false;
                    }
                }
                // List updating runs only when the document has list paragraphs. Every listed name
                // is passed, including the two skipped above, and the notice appears only when no
                // call reported an update.
                if (WordMacros.WordApplication.ActiveDocument.ListParagraphs.Count > 0)
                {
                    int lastListIndex = Information.UBound(styleNames, 1);
                    for (int i = 0; i <= lastListIndex; i = checked(i + 1))
                    {
                        stylename = Strings.Trim(styleNames[i]);
                        activeDocument = WordMacros.WordApplication.ActiveDocument;
                        if (UpdateListStyle(ref activeDocument, ref stylename))
                        {
                            listStyleUpdated = true;
                        }
                    }
                    if (!listStyleUpdated)
                    {
                        Interaction.MsgBox(Resources2.StringResource1842(), MsgBoxStyle.Information, ThisAddIn.ALVOVOVersion);
                    }
                }
                // The completion message appears whenever the style check passed, even right after
                // the no-update notice.
                Interaction.MsgBox(Resources2.StringResource934(), MsgBoxStyle.Information, ThisAddIn.ALVOVOVersion);
            }
            // Returns false on every path, including success, so callers cannot use the result to
            // detect completion.
            return false;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void ApplyListTemplateToSelection()
        {
            // The selection is collapsed to the start of its first paragraph, so the list format
            // read next comes from that paragraph alone.
            Range range = WordMacros.WordApplication.Selection.Range.Paragraphs[1].Range;
            object wdCollapseRange = WdCollapseDirection.wdCollapseStart;
            range.Collapse(ref wdCollapseRange);
            range.Select();
            ListFormat listFormat = WordMacros.WordApplication.Selection.Range.ListFormat;
            ListTemplate listTemplate = listFormat.ListTemplate;
            // The same object variable is reused as ContinuePreviousList set to false, so the
            // reapplied template restarts numbering instead of continuing an earlier list.
            wdCollapseRange = false;
            object applyTo = Missing.Value;
            object defaultListBehavior = Missing.Value;
            listFormat.ApplyListTemplate(listTemplate, ref wdCollapseRange, ref applyTo, ref defaultListBehavior);
            // Any answer other than No pushes the template to styles, and success and failure each
            // get their own message.
            if (Interaction.MsgBox(Resources2.StringResource1630(), MsgBoxStyle.YesNo, ThisAddIn.ALVOVOVersion) != MsgBoxResult.No)
            {
                if (ApplyListTemplateToStyles())
                {
                    Interaction.MsgBox(Resources2.StringResource934(), MsgBoxStyle.Information, ThisAddIn.ALVOVOVersion);
                    return;
                }
                Interaction.MsgBox(Resources2.StringResource896() + KeyTable.GetString(38578) + Resources2.LocalizedText6502(), MsgBoxStyle.Exclamation, ThisAddIn.ALVOVOVersion);
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void PasteClipboardText()
        {
            // Replaces the selection with plain clipboard text. When the clipboard holds no text,
            // GetText returns an empty string, which clears the selection.
            WordMacros.WordApplication.Selection.Text = System.Windows.Forms.Clipboard.GetText();
        }
    }
}
