/*
 * Extension methods for WinForms list controls, grids and forms. List controls are expected to
 * hold ListItem objects whose Text is the title and whose integer Value is the id; AddItem keeps
 * them sorted by title ignoring case, and UpdateItem keeps that order by removing an item and
 * adding it again. SelectedId reports 0 when nothing is selected, and SelectId inserts a
 * placeholder item when an id is not in the list. For grids, SaveViewState records the scroll
 * position, the selected cells and the id in column 0 of each selected row. RestoreViewState is
 * applied after the grid is refilled and reselects cells whose row still carries the saved id.
 * Form flags live in a Dictionary stored in Form.Tag, and ShowModal uses them to disable a parent
 * form until its child closes.
 */
using System;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using GUI.My;

namespace GUI
{
    /// <summary>
    /// Every item is cast to ListItem, so any other item type throws InvalidCastException.
    /// </summary>
    internal static class CheckedListBoxExtensions
    {
        /// <summary>
        /// Scans from the top for the first item whose lowercased text sorts after the new title,
        /// and inserts before it; equal titles go after the existing ones. Example: items "apple",
        /// "Cherry"; adding "Banana" compares "banana" with "apple" (not less), then with "cherry"
        /// (less), so it is inserted at index 1. The returned index is used by UpdateItem to
        /// restore the check state.
        /// </summary>
        public static int AddItem(this CheckedListBox @this, int id, string title)
        {
            var lowerTitle = title.ToLower();
            var insertIndex = 0;
            while (insertIndex < @this.Items.Count)
            {
                var item = (ListItem)@this.Items[insertIndex];
                // The comparison is ordinal on lowercased text, so the order follows character
                // codes rather than culture sorting rules.
                if (string.CompareOrdinal(lowerTitle, item.Text.ToLower()) < 0)
                {
                    break;
                }

                insertIndex += 1;
            }

            @this.Items.Insert(insertIndex, new ListItem(title, id));
            return insertIndex;
        }

        /// <summary>
        /// Removes only the first item with the id. It returns right after the removal so the
        /// enumeration does not continue over the changed collection. An id that is not in the list
        /// does nothing.
        /// </summary>
        public static void RemoveId(this CheckedListBox @this, int id)
        {
            foreach (object itemObject in @this.Items)
            {
                var item = (ListItem)itemObject;
                if (item.Value == id)
                {
                    @this.Items.Remove(itemObject);
                    return;
                }
            }
        }

        /// <summary>
        /// Reads the checked items, not the highlighted selection, and returns their ids in
        /// CheckedItems order.
        /// </summary>
        public static List<int> SelectedIds(this CheckedListBox @this)
        {
            return @this.CheckedItems.Cast<object>()
                .Select(item => (ListItem)item)
                .Select(item => item.Value)
                .ToList();
        }

        /// <summary>
        /// The cast sends the call to the IEnumerable overload; passing the int[] uncast would bind
        /// to this params overload again and recurse.
        /// </summary>
        public static void SelectIds(this CheckedListBox @this, params int[] ids) => SelectIds(@this, (IEnumerable<int>)ids);

        /// <summary>
        /// Unchecks every item and then checks each item whose id appears in ids. Ids that are not
        /// in the list are ignored. ids is enumerated once per item, so a lazily evaluated sequence
        /// is re-evaluated for each item.
        /// </summary>
        public static void SelectIds(this CheckedListBox @this, IEnumerable<int> ids)
        {
            int lastIndex = @this.Items.Count - 1;
            for (int index = 0, loopTo = lastIndex; index <= loopTo; index++)
            {
                @this.SetItemChecked(index, false);
                foreach (var id in ids)
                {
                    if (((ListItem)@this.Items[index]).Value == id)
                        @this.SetItemChecked(index, true);
                }
            }
        }

        /// <summary>
        /// i tracks the item's index because foreach gives none. The check state is read before
        /// removal, the item is re-added in sorted position under the new title, and the state is
        /// reapplied at the index AddItem returns. The loop breaks at once because the collection
        /// has changed. An unknown id does nothing.
        /// </summary>
        public static void UpdateItem(this CheckedListBox @this, int id, string title)
        {
            int i = 0;
            foreach (ListItem obj in @this.Items)
            {
                if (obj.Value == id)
                {
                    bool chk = @this.GetItemChecked(i);
                    @this.Items.Remove(obj);
                    int new_index = AddItem(@this, id, title);
                    @this.SetItemChecked(new_index, chk);
                    break;
                }
                i += 1;
            }
        }
    }

    internal static class ComboBoxExtensions
    {
        /// <summary>
        /// Uses the same ordinal, case-ignoring sorted insert as the CheckedListBox version, but
        /// returns no index.
        /// </summary>
        public static void AddItem(this ComboBox ddl, int id, string title)
        {
            var lowerTitle = title.ToLower();
            var insertIndex = 0;
            while (insertIndex < ddl.Items.Count)
            {
                var item = (ListItem)ddl.Items[insertIndex];
                if (string.CompareOrdinal(lowerTitle, item.Text.ToLower()) < 0)
                {
                    break;
                }

                insertIndex += 1;
            }

            ddl.Items.Insert(insertIndex, new ListItem(title, id));
        }

        public static bool ContainsId(this ComboBox ddl, int id)
        {
            foreach (ListItem item in ddl.Items)
            {
                if (item.Value == id)
                    return true;
            }

            return false;
        }

        /// <summary>
        /// The selected id is read before removal. If the removed item was the selected one,
        /// SelectId(0) runs, which selects an item with value 0 or inserts a blank placeholder with
        /// value 0.
        /// </summary>
        public static void RemoveId(this ComboBox ddl, int id)
        {
            int oldid = SelectedId(ddl);
            foreach (Object itemObject in ddl.Items)
            {
                var item = (ListItem)itemObject;
                if (item.Value == id)
                {
                    ddl.Items.Remove(itemObject);
                    break;
                }
            }

            if (oldid == id)
                SelectId(ddl, 0);
        }

        /// <summary>
        /// New items keep the dictionary's order and are not sorted. The previous selection is
        /// reapplied afterwards. Example: if id 7 was selected and the new items lack 7, SelectId
        /// inserts "(error - not found)" with value 7 and selects it.
        /// </summary>
        public static void ReplaceItems(this ComboBox ddl, OrderedDictionary<int, string> items)
        {
            int oldid = SelectedId(ddl);
            ddl.Items.Clear();
            ddl.Items.AddRange(items.Select(item => new ListItem(item.Value, item.Key)).ToArray());
            SelectId(ddl, oldid);
        }

        /// <remarks>Inserts a placeholder item if allowOther and not found</remarks>
        public static void SelectId(this ComboBox ddl, int id, bool allowOther = true)
        {
            // Clearing first means the index stays -1 after the loop when no item matched.
            ddl.SelectedIndex = -1;
            foreach (object item in ddl.Items)
            {
                if (((ListItem)item).Value == id)
                {
                    ddl.SelectedItem = item;
                    return;
                }
            }

            // Reached only when no item matched. With allowOther false, the method falls back to
            // SelectId(0) with allowOther true, so a blank placeholder with value 0 may still be
            // inserted.
            if (ddl.SelectedIndex == -1)
                if (allowOther)
                {
                    // A leading item with value 0 stays on top and the placeholder goes below it.
                    // Example: items ("", 0) and ("A", 5); SelectId(9) inserts at index 1.
                    int index = ddl.Items.Count == 0 || ((ListItem)ddl.Items[0]).Value != 0 ? 0 : 1;
                    // Id 0 gets a blank entry rather than the error text.
                    string placeholder = id == 0 ? "" : "(error - not found)";
                    ddl.Items.Insert(index, new ListItem(placeholder, id));
                    ddl.SelectedIndex = index;
                }
                else
                    SelectId(ddl, 0);
        }

        /// <summary>
        /// Returns 0 when nothing is selected, so that case cannot be told apart from an item whose
        /// value is 0.
        /// </summary>
        public static int SelectedId(this ComboBox ddl)
        {
            var item = (ListItem)ddl.SelectedItem;
            return item == null ? 0 : item.Value;
        }

        /// <returns>True if item was updated</returns>
        public static bool UpdateItem(this ComboBox ddl, int id, string title)
        {
            // Removing the item clears the selection if it was selected, so the saved id is
            // selected again after the sorted re-insert. The method returns at once because the
            // collection has changed, and returns false when the id is absent.
            int selectedId = SelectedId(ddl);
            foreach (ListItem item in ddl.Items)
            {
                if (item.Value == id)
                {
                    ddl.Items.Remove(item);
                    AddItem(ddl, id, title);
                    if (id == selectedId)
                        SelectId(ddl, selectedId);
                    return true;
                }
            }

            return false;
        }
    }

    internal static class ControlExtensions
    {
        /// <summary>
        /// Used only to send WM_SETREDRAW to a control handle, which is passed as an int.
        /// </summary>
        [DllImport("user32", EntryPoint = "SendMessageA", CharSet = System.Runtime.InteropServices.CharSet.Ansi, SetLastError = true, ExactSpelling = true)]
        public static extern int SendMessage(int hWnd, int wMsg, int wParam, int lParam);

        /// <summary>
        /// If called off the UI thread, it re-runs itself on the UI thread through Invoke, which
        /// waits for completion. Every exception is logged, and the reference number from Error.Log
        /// is added to the message. If the error dialog is already showing, the new message is not
        /// shown; only the dialog's title changes to "Errors".
        /// </summary>
        public static void HandleException(this Control @this, string message, Exception ex)
        {
            if (@this.InvokeRequired)
                @this.Invoke(new Action(() => HandleException(@this, message, ex)));
            else
            {
                int refcode = Error.Log(ex);
                if (!MyProject.Forms.MessageError.Visible)
                {
                    message = message + " (ref #" + Conversions.ToString(refcode) + ")";
                    MyProject.Forms.MessageError.ShowDialog("Error", message, ex);
                }
                else
                {
                    MyProject.Forms.MessageError.Text = "Errors";
                }
            }
        }

        /// <summary>
        /// Compares the exact runtime type, so a class derived from any of these types does not
        /// count as a group. This includes a form class derived from Form.
        /// </summary>
        public static bool IsGroup(this Control @this)
        {
            return new[] { typeof(Form), typeof(GroupBox), typeof(TabControl), typeof(TabPage), typeof(Panel) }.Contains(
                @this.GetType());
        }

        /// <summary>
        /// Containers recurse into their child controls. A CheckedListBox is unchecked, a ComboBox
        /// selects its first item if it has one, and a DateTimePicker is set to the current time.
        /// Any other control, such as a Label or Button, has its Text cleared.
        /// </summary>
        public static void Reset(this Control @this)
        {
            if (@this.IsGroup())
            {
                foreach (Control control in @this.Controls)
                    control.Reset();
            }
            else if (@this is CheckedListBox)
            {
                var checkedList = (CheckedListBox)@this;
                int loopTo = checkedList.Items.Count - 1;
                for (int i = loopTo; i >= 0; i -= 1)
                    checkedList.SetItemChecked(i, false);
            }
            else if (@this is ComboBox)
            {
                var combo = (ComboBox)@this;
                if (combo.Items.Count > 0)
                    combo.SelectedIndex = 0;
            }
            else if (@this is DateTimePicker)
            {
                var picker = (DateTimePicker)@this;
                picker.Value = DateAndTime.Now;
            }
            else
            {
                @this.Text = "";
            }
        }

        /// <summary>
        /// Win32 WM_SETREDRAW: a wParam of 0 stops the window from repainting and 1 allows it
        /// again.
        /// </summary>
        private const int WM_SETREDRAW = 0xB;

        /// <summary>
        /// Must follow SuspendDrawing. Refresh forces a repaint, because changes made while redraw
        /// was off were not painted.
        /// </summary>
        public static void ResumeDrawing(this Control @this)
        {
            SendMessage((int)@this.Handle, WM_SETREDRAW, 1, 0);
            @this.Refresh();
        }

        public static void SuspendDrawing(this Control @this)
        {
            SendMessage((int)@this.Handle, WM_SETREDRAW, 0, 0);
        }
    }

    internal static class DataGridViewExtensions
    {
        /// <summary>
        /// A snapshot for RestoreViewState. Selection and SelectedIds are parallel lists:
        /// Selection[n] is the (column, row) of a selected cell, and SelectedIds[n] is the column 0
        /// id of that cell's row.
        /// </summary>
        public struct DataGridViewViewState
        {
            // Used like row index

            public int VScrollIndex { get; set; }

            /// <summary>
            /// The first displayed scrolling column index, restored unless that column is frozen.
            /// </summary>
            public int HScrollIndex { get; set; }

            public List<Point> Selection { get; set; }

            public List<int> SelectedIds { get; set; }

            /// <summary>
            /// The row count at save time, compared on restore to tell whether rows were added or
            /// removed.
            /// </summary>
            public int OldRowCount { get; set; }
        }

        /// <summary>
        /// Runs only while the grid is visible. Columns are fitted to the displayed cells and then
        /// capped at 248 pixels wide. Drawing and layout are suspended around the resize so it is
        /// painted once.
        /// </summary>
        public static void AutoResizeCells(this DataGridView @this, bool AdjustRows = true)
        {
            @this.DoubleBuffered(true);
            if (@this.Visible)
            {
                @this.SuspendDrawing();
                @this.SuspendLayout();
                @this.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells);
                foreach (DataGridViewColumn column in @this.Columns)
                {
                    if (column.Width > 248)
                        column.Width = 248;
                }

                if (AdjustRows)
                    @this.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells);
                @this.ResumeLayout();
                @this.ResumeDrawing();
            }
        }

        /// <summary>
        /// DoubleBuffered is a protected Control property, so it is set through reflection with the
        /// NonPublic flag.
        /// </summary>
        public static void DoubleBuffered(this DataGridView @this, bool value)
        {
            var type = @this.GetType();
            var propertyInfo = type.GetProperty("DoubleBuffered", BindingFlags.Instance | BindingFlags.NonPublic);
            propertyInfo.SetValue(@this, value, null);
        }

        /// <summary>
        /// Null cells and cells with a negative RowIndex are ignored; otherwise the cell is
        /// selected and made current.
        /// </summary>
        public static void SelectCell(this DataGridView @this, DataGridViewCell cell)
        {
            if (cell != null)
            {
                if (cell.RowIndex < 0)
                    return;
                cell.Selected = true;
                @this.CurrentCell = cell;
            }
        }

        public static void SelectRow(this DataGridView @this, int rowIndex)
        {
            @this.SelectRow(@this.Rows[rowIndex]);
        }

        /// <summary>
        /// The current cell is moved to the first visible cell, because a cell in a hidden column
        /// cannot become current. If no cell is visible, the current cell stays unchanged.
        /// </summary>
        public static void SelectRow(this DataGridView @this, DataGridViewRow row)
        {
            row.Selected = true;
            foreach (DataGridViewCell cell in row.Cells)
            {
                if (cell.Visible)
                {
                    @this.CurrentCell = cell;
                    break;
                }
            }
        }

        /// <summary>
        /// The lists are empty, so a restore from this state reselects nothing.
        /// </summary>
        public static DataGridViewViewState InitialViewState(this DataGridView @this)
        {
            return new DataGridViewViewState()
            {
                VScrollIndex = 0,
                HScrollIndex = 0,
                Selection = new List<Point>(),
                SelectedIds = new List<int>(),
                OldRowCount = 0
            };
        }

        /// <summary>
        /// Assumes column 0 holds each row's integer id. A grid with no columns yields the initial
        /// state. Cells are recorded in SelectedCells order, which need not be row order.
        /// </summary>
        public static DataGridViewViewState SaveViewState(this DataGridView @this)
        {
            if (@this.ColumnCount == 0)
                return @this.InitialViewState();

            var selection = new List<Point>();
            var selectedIds = new List<int>();
            foreach (DataGridViewCell cell in @this.SelectedCells)
            {
                selection.Add(new Point(cell.ColumnIndex, cell.RowIndex));
                var identifierCell = @this.Rows[cell.RowIndex].Cells[0];
                int currentId = Logic.Conversion.ToInteger(identifierCell.Value);
                selectedIds.Add(currentId);
            }

            return new DataGridViewViewState()
            {
                VScrollIndex = @this.FirstDisplayedScrollingRowIndex,
                HScrollIndex = @this.FirstDisplayedScrollingColumnIndex,
                Selection = selection,
                SelectedIds = selectedIds,
                OldRowCount = @this.RowCount
            };
        }

        /// <summary>
        /// First reapplies the grid's current sort column and direction to the reloaded rows. It
        /// then scrolls back, falling back to the last row or column when the saved index is out of
        /// range. Frozen columns are skipped because they cannot be the first scrolling column.
        /// </summary>
        public static void RestoreViewState(this DataGridView @this, DataGridViewViewState state)
        {
            DataGridViewColumn oldSortedColumn = @this.SortedColumn;
            if (oldSortedColumn != null)
            {
                switch (@this.SortOrder)
                {
                    case SortOrder.Ascending:
                        {
                            @this.Sort(oldSortedColumn, System.ComponentModel.ListSortDirection.Ascending);
                            break;
                        }

                    case SortOrder.Descending:
                        {
                            @this.Sort(oldSortedColumn, System.ComponentModel.ListSortDirection.Descending);
                            break;
                        }
                }
            }

            // Example: saved VScrollIndex 50 with 30 rows now scrolls to row 29. A saved -1, which
            // is the value for an empty grid, also falls back to the last row.
            if (@this.Rows.Count > state.VScrollIndex & state.VScrollIndex >= 0)
                @this.FirstDisplayedScrollingRowIndex = state.VScrollIndex;
            else if (@this.Rows.Count > 0)
                @this.FirstDisplayedScrollingRowIndex = @this.Rows.Count - 1;
            if (@this.Columns.Count > state.HScrollIndex & state.HScrollIndex >= 0)
            {
                if (!@this.Columns[state.HScrollIndex].Frozen)
                    @this.FirstDisplayedScrollingColumnIndex = state.HScrollIndex;
            }
            else if (@this.Columns.Count > 0)
            {
                if (!@this.Columns[@this.Columns.Count - 1].Frozen)
                    @this.FirstDisplayedScrollingColumnIndex = @this.Columns.Count - 1;
            }

            // offset shifts every following saved row index. It starts at 0, is set once to -1 or
            // 1 when rows seem to have moved, and is never reset. A cell is reselected only if the
            // row at the shifted index has the saved id.
            int offset = 0;
            int lastIndex = state.SelectedIds.Count - 1;
            for (int n = 0, loopTo = lastIndex; n <= loopTo; n++)
            {
                var rowIndex = state.Selection[n];
                int id = state.SelectedIds[n];
                // Example: row 9 was saved out of 10 rows, and 9 rows now remain. Because 9 >= 9
                // and there are fewer rows, 8 < 9 sets offset -1 and row 8 is checked. An
                // unchanged or larger row count ends the whole restore here, which also skips any
                // remaining saved cells.
                if (rowIndex.Y + offset >= @this.Rows.Count)
                {
                    // End of data grid
                    if (@this.Rows.Count == state.OldRowCount)
                        // No change, done
                        return;
                    {
                        if (@this.Rows.Count < state.OldRowCount)
                            // Rows removed from end
                            if (offset == 0 & rowIndex.Y - 1 < @this.Rows.Count)
                                // If at end of grid, move up by one to try to retain 'selection'
                                offset = -1;
                            else
                                // No appropriate selection, skip
                                continue;
                        else if (@this.Rows.Count > state.OldRowCount)
                            // Rows added to end, done
                            return;
                    }
                }

                // Guards against offset -1 applied to row 0.
                if (rowIndex.Y + offset < 0)
                {
                    continue;
                }

                var currentIdRow = @this.Rows[rowIndex.Y + offset];
                var currentIdentifierCell = currentIdRow.Cells[0];
                int objectid = Logic.Conversion.ToInteger(currentIdentifierCell.Value);
                // On the first id mismatch, a one-row shift is guessed from the change in row
                // count. Example: id 42 was at row 5 and a row above was deleted, so row 4 is
                // checked and matches. With an equal row count, no shift is tried and the cell is
                // left unselected.
                if (objectid != id & offset == 0)
                {
                    if (@this.RowCount < state.OldRowCount)
                    {
                        offset = -1;
                        if (rowIndex.Y + offset < 0)
                        {
                            continue;
                        }

                        currentIdRow = @this.Rows[rowIndex.Y + offset];
                        currentIdentifierCell = currentIdRow.Cells[0];
                        objectid = Logic.Conversion.ToInteger(currentIdentifierCell.Value);
                    }
                    else if (@this.RowCount > state.OldRowCount)
                    {
                        offset = 1;
                        if (rowIndex.Y + offset > @this.Rows.Count - 1)
                        {
                            continue;
                        }

                        currentIdRow = @this.Rows[rowIndex.Y + offset];
                        currentIdentifierCell = currentIdRow.Cells[0];
                        objectid = Logic.Conversion.ToInteger(currentIdentifierCell.Value);
                    }
                }

                // Selects the saved column in the matched row. Existing selections are not cleared
                // first.
                if (objectid == id)
                    currentIdRow.Cells[rowIndex.X].Selected = true;
            }
        }

        /// <summary>
        /// A cell's own Style takes precedence over these row-level colours.
        /// </summary>
        public static void HighlightRed(this DataGridViewRow @this)
        {
            var style = @this.DefaultCellStyle;
            style.BackColor = Color.Red;
            style.ForeColor = Color.GhostWhite;
        }

        public static void HighlightYellow(this DataGridViewRow @this)
        {
            var style = @this.DefaultCellStyle;
            style.BackColor = Color.Yellow;
            style.ForeColor = Color.Black;
        }

        /// <summary>
        /// Sets the cell's own Style, so it overrides the row colours set by the row methods.
        /// </summary>
        public static void HighlightRed(this DataGridViewCell @this)
        {
            var style = @this.Style;
            style.BackColor = Color.Red;
            style.ForeColor = Color.GhostWhite;
        }

        public static void HighlightYellow(this DataGridViewCell @this)
        {
            var style = @this.Style;
            style.BackColor = Color.Yellow;
            style.ForeColor = Color.Black;
        }

        public static void HighlightGray(this DataGridViewCell @this)
        {
            var style = @this.Style;
            style.BackColor = Color.SlateGray;
            style.ForeColor = Color.Black;
        }
    }

    internal static class FormExtensions
    {
        /// <summary>
        /// Returns false for a null Tag, a Tag of another type, or a missing name.
        /// </summary>
        public static bool GetFlag(this Form frm, string name)
        {
            if (frm.Tag is Dictionary<string, bool> dic)
            {
                if (dic.ContainsKey(name))
                    return dic[name];
            }

            return false;
        }

        /// <summary>
        /// Creates the dictionary when Tag is null. A Tag holding any other object makes the cast
        /// throw InvalidCastException.
        /// </summary>
        public static void SetFlag(this Form frm, string name, bool value)
        {
            if (frm.Tag == null)
                frm.Tag = new Dictionary<string, bool>();
            ((Dictionary<string, bool>)frm.Tag)[name] = value;
        }

        /// <summary>
        /// Simulates a modal dialog: the parent is disabled and marked hasChild while the child
        /// shows as an MDI child. When the parent is m_MDI, none of this is done. When the child
        /// closes, hasChild is cleared, and the parent is re-enabled and brought forward unless its
        /// isBusy flag is set.
        /// </summary>
        public static void ShowModal(this Form frm, Form parent)
        {
            if (parent != GUI.My.MyProject.Forms.m_MDI)
            {
                frm.FormClosed += (sender, e) =>
                {
                    if (parent.GetFlag("isBusy") == false)
                    {
                        parent.Enabled = true;
                        parent.BringToFront();
                    }

                    parent.SetFlag("hasChild", false);
                };
                parent.SetFlag("hasChild", true);
                parent.Enabled = false;
            }

            ShowNormal(frm);
        }

        /// <summary>
        /// Makes the form a child of the MDI form, then shows it and brings it forward.
        /// </summary>
        public static void ShowDefault(this Form frm)
        {
            frm.MdiParent = (Form)GUI.My.MyProject.Forms.MDI;
            frm.Show();
            frm.BringToFront();
        }

        /// <summary>
        /// The window state is reset first, so a minimized or maximized form opens at normal size.
        /// </summary>
        public static void ShowNormal(this Form frm)
        {
            frm.WindowState = FormWindowState.Normal;
            frm.ShowDefault();
        }

        public static void UpdatePerPermissions(this Form frm, Func<string, bool> permFunc)
        {
        }
    }

    /// <summary>
    /// Same selection rules as the ComboBox version, except that a placeholder is inserted only for
    /// ids above 0. For 0 or a negative id that is not found, nothing stays selected.
    /// </summary>
    internal static class ListBoxExtensions
    {
        public static void SelectId(this ListBox lst, int id)
        {
            lst.SelectedIndex = -1;
            foreach (object item in lst.Items)
            {
                if (((ListItem)item).Value == id)
                {
                    lst.SelectedItem = item;
                    return;
                }
            }

            if (id > 0 && lst.SelectedIndex == -1)
            {
                int index = lst.Items.Count == 0 || ((ListItem)lst.Items[0]).Value != 0 ? 0 : 1;
                lst.Items.Insert(index, new ListItem("(error - not found)", id));
                lst.SelectedIndex = index;
            }
        }

        /// <summary>
        /// Returns 0 when nothing is selected.
        /// </summary>
        public static int SelectedId(this ListBox lst)
        {
            var item = (ListItem)lst.SelectedItem;
            return item == null ? 0 : item.Value;
        }
    }
}
