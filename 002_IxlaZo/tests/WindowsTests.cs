/*
 * UI tests for the program's Windows Forms controls: the nullable date picker, the combo with a
 * blank item, the class sorter, the property-decorated list, the validated data grid and the
 * exception dialog. Most grid tests build a real form through ShowGrid or ShowColumns, drive it
 * with key presses and mouse events through the UserGrid subclass, and then check the bound list.
 * Answering runs an action while a timer answers or closes each modal dialog it finds, and it
 * returns the texts those dialogs showed. The tests can therefore assert exactly which message
 * boxes appeared. For message boxes, Answering reads private fields by reflection.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using IxlaZo.Common;
using IxlaZo.Exceptions;
using IxlaZo.Grid;
using IxlaZo.Validation;
using IxlaZo.Windows;
using Xunit;

namespace IxlaZo.Tests
{
	/// <summary>
	/// These make controls, so DISPLAY must name an X server (Xvfb).
	/// </summary>
	public class WindowsTests
	{
		[Fact]
		public void NullableDateTimePickerIsEmptyUntilSetAndNothingEmptiesIt()
		{
			NullableDateTimePicker picker = new NullableDateTimePicker();
			object changedBy = null;
			// The handler records its sender, so the test can check that the event fires on a Text
			// set and that it names the picker.
			picker.DateTextChanged += delegate(object sender) { changedBy = sender; };
			Assert.Equal("", picker.Text);
			Assert.Null(FormHelper2.GetNullableOfDateTime(picker.Text));

			// "03/04/2021" is expected to read month first, which gives March 4.
			picker.Text = "03/04/2021";
			Assert.Same(picker, changedBy);
			Assert.Equal(new DateTime(2021, 3, 4), FormHelper2.GetNullableOfDateTime(picker.Text));

			// Setting null returns the picker to empty text instead of keeping the old date.
			picker.Text = null;
			Assert.Equal("", picker.Text);
		}

		public class Item
		{
			public string Name { get; set; }
			public NullableInt32 Code { get; set; }
			public DateTime When { get; set; }
		}

		[Fact]
		public void ComboSetToTheTextShownForItsBlankSelectsTheBlank()
		{
			ComboBoxWithBlank combo = new ComboBoxWithBlank { BlankItemText = "(none)" };
			// The blank item sits at index 0, so "b" lands at index 2: blank, "a", "b".
			combo.Data = new[] { "a", "b" };
			combo.SelectedText = "b";
			Assert.Equal(2, combo.SelectedIndex);
			// Setting SelectedText to the blank's display text selects index 0.
			combo.SelectedText = "(none)";
			Assert.Equal(0, combo.SelectedIndex);
		}

		[Fact]
		public void ClassSorterOrdersByValueWithNullsFirstOrByLookupText()
		{
			Item a = new Item { Name = "a", Code = new NullableInt32(10) };
			Item b = new Item { Name = "b", Code = new NullableInt32(9) };
			Item c = new Item { Name = "c" };
			ArrayList list = new ArrayList { a, b, c };

			// Sorted ascending by Code, c has no Code and comes first, then 9 (b), then 10 (a).
			list.Sort(new ClassSorter("Code", ListSortDirection.Ascending));
			Assert.Equal(new object[] { c, b, a }, list.ToArray());

			Hashtable lookup = new Hashtable { { 10, "Apple" }, { 9, "Zebra" } };
			// With a lookup, the keys sort by their texts. Descending, "Zebra" (b) comes before
			// "Apple" (a), and c has no entry and comes last.
			list.Sort(new ClassSorter("Code", ListSortDirection.Descending, lookup));
			Assert.Equal(new object[] { b, a, c }, list.ToArray());
		}

		[Fact]
		public void DecoratedListSortsAndSelectsThroughItsDescriptors()
		{
			Item a = new Item { Name = "a" }, b = new Item { Name = "b" };
			// Indexing the decorator returns an ObjectPropertyDecorator, and its OriginalObject is
			// the wrapped list item.
			TypedListPropertyDecorator decorated = new TypedListPropertyDecorator(new ArrayList { a, b }, "Item");
			PropertyDescriptorCollection properties = decorated.GetItemProperties(null);

			decorated.ApplySort(properties["Name"], ListSortDirection.Descending);
			ObjectPropertyDecorator first = (ObjectPropertyDecorator)decorated[0];
			Assert.Same(b, first.OriginalObject);

			// RazorUnboundSelectedProperty exists only on the decorator: setting it marks the row
			// selected. Setting Name, by contrast, is written through to the wrapped item.
			DataGridHelper.SetFieldValue(first, "RazorUnboundSelectedProperty", true);
			DataGridHelper.SetFieldValue(first, "Name", "B");
			Assert.True(first.IsSelected);
			Assert.Equal("B", b.Name);
		}

		[Fact]
		public void GridAddsToAndDeletesFromAPlainList()
		{
			Item first = new Item { Name = "a" };
			ArrayList items = new ArrayList { first };
			// With PromptOnDelete off, DeleteRowItem runs without a confirmation box.
			ValidatedDataGrid grid = new ValidatedDataGrid { PromptOnDelete = false };
			using (Form form = new Form())
			{
				// A DataGrid matches a table style to a list by the list's type name, so the name
				// here is ArrayList.
				grid.TableStyles.Add(new DataGridTableStyle { MappingName = "ArrayList" });
				form.Controls.Add(grid);
				grid.DataSource = items;
				form.Show();
				Item added = new Item { Name = "b" };
				grid.AddRowItem(added);
				Assert.Contains(added, items.ToArray());
				// The test expects this delete to remove the first item, not the item just added.
				grid.DeleteRowItem();
				Assert.DoesNotContain(first, items.ToArray());
			}
		}

		/// <summary>A list's grid as the program builds it, over a plain list, with the key and mouse a user gives.</summary>
		class UserGrid : ValidatedDataGrid
		{
			/// <summary>
			/// Exposes the protected key and mouse handlers, so the tests can act the way a user
			/// would.
			/// </summary>
			public bool Press(Keys key) { return ProcessDialogKey(key); }
			/// <summary>Column -1 is the row header.</summary>
			public void MousePress(MouseButtons button, int row, int column) { Rectangle cell = GetCellBounds(row, Math.Max(column, 0)); OnMouseDown(new MouseEventArgs(button, 1, column < 0 ? cell.X - 4 : cell.X + 2, cell.Y + 2, 0)); }
			/// <summary>
			/// A click is a press followed by a release at the same point inside the cell. The
			/// release uses the column as given, so this method is meant for real columns and not
			/// for -1.
			/// </summary>
			public void MouseClick(int row, int column) { MousePress(MouseButtons.Left, row, column); Rectangle cell = GetCellBounds(row, column); OnMouseUp(new MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + 2, 0)); }
		}

		/// <summary>
		/// Builds the grid most tests use: a Name column with a required-field validator, and a
		/// Code column typed as NullableInt32.
		/// </summary>
		static UserGrid ShowGrid(Form form, List<Item> items, bool focus = true)
		{
			DataGridValidatedTextBoxColumn name = new DataGridValidatedTextBoxColumn { MappingName = "Name", HeaderText = "Name" };
			name.AddValidator(new RequiredFieldValidator { ErrorMessage = "Name is required" });
			return ShowColumns(form, items, focus, name, new DataGridIRazorNullableTextBoxColumn { MappingName = "Code", HeaderText = "Code", IRazorNullableType = "NullableInt32" });
		}

		static UserGrid ShowColumns(Form form, List<Item> items, bool focus, params DataGridColumnStyle[] columns)
		{
			UserGrid grid = new UserGrid { Dock = DockStyle.Fill };
			// GetMappingNameForType gives the mapping name for the list's type, so the style
			// matches the List<Item> source.
			grid.TableStyles.Add(new DataGridTableStyle { MappingName = DataGridHelper.GetMappingNameForType(items) });
			grid.TableStyles[0].GridColumnStyles.AddRange(columns);
			form.Controls.Add(grid);
			grid.DataSource = items;
			grid.ShowAddRow(false);
			form.Show();
			// Passing false for focus leaves the grid unfocused, for tests of a list the user has
			// not entered yet.
			if (focus) grid.Focus();
			return grid;
		}

		static List<Item> Items(params string[] names)
		{
			return names.Select(n => new Item { Name = n }).ToList();
		}

		/// <summary>Runs the action, answering each message box with the given button and closing any other dialog; returns what they said.</summary>
		static List<string> Answering(int button, Action action)
		{
			List<string> shown = new List<string>();
			// A Windows Forms timer ticks on the UI thread's message loop. It therefore fires
			// while a modal dialog opened by the action is pumping messages.
			Timer timer = new Timer { Interval = 50 };
			timer.Tick += delegate
			{
				foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList())
				{
					// A message box is told apart by its private buttons field, and its text is
					// read from msgbox_text. Any other modal form reports its title and is closed.
					FieldInfo buttons = f.GetType().GetField("buttons", BindingFlags.NonPublic | BindingFlags.Instance);
					shown.Add(buttons == null ? f.Text : (string)f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f));
					// button indexes the box's button array. The delete test passes 1 and expects
					// the row to be kept; the other tests pass 0.
					if (buttons == null) f.Close(); else ((Button[])buttons.GetValue(f))[button].PerformClick();
				}
			};
			timer.Start();
			// After the action, ten rounds of DoEvents with 20 ms sleeps (about 200 ms) give a
			// dialog that opens late the chance to appear and be answered before the timer is
			// disposed.
			try { action(); for (int i = 0; i < 10; i++) { Application.DoEvents(); System.Threading.Thread.Sleep(20); } }
			finally { timer.Dispose(); }
			return shown;
		}

		[Fact]
		public void DeleteKeyAnsweredNoLeavesTheRow()
		{
			List<Item> items = Items("a", "b", "c");
			using (Form form = new Form())
			{
				UserGrid grid = ShowGrid(form, items);
				// Row 1 is made current and selected, so Delete applies to it.
				grid.CurrentCell = new DataGridCell(1, 0);
				grid.Select(1);
				// Answering with button 1 declines the prompt, and the list keeps all three items.
				Assert.Equal(new[] { "Are you sure you want to delete this item?" }, Answering(1, () => grid.Press(Keys.Delete)));
				Assert.Equal(3, items.Count);
			}
		}

		[Fact]
		public void DeletingTheLastRowPickedByItsHeaderShowsNoError()
		{
			List<Item> items = Items("a", "b", "c");
			using (Form form = new Form())
			{
				UserGrid grid = ShowGrid(form, items);
				grid.PromptOnDelete = false;
				// Column -1 presses on the row header of the last row (index 2), which picks that
				// row without entering a cell.
				grid.MousePress(MouseButtons.Left, 2, -1);
				// No dialog may appear during this delete, so Answering must return an empty list.
				Assert.Empty(Answering(0, () => grid.Press(Keys.Delete)));
				Assert.Equal(new[] { "a", "b" }, items.Select(i => i.Name));
			}
		}

		[Fact]
		public void FirstRowAddedToAnEmptyListCanBeEdited()
		{
			List<Item> items = Items();
			object edited = null;
			using (Form form = new Form())
			{
				UserGrid grid = ShowGrid(form, items);
				grid.EditItem += (row, rowNum, e) => edited = row;
				// The list starts empty, so the added item becomes its first and only row.
				grid.AddRowItem(new Item { Name = "new" });
				grid.EditRowItem();
				Assert.Same(items[0], edited);
				// A row added unsaved while the first row is current: Escape there keeps the first row.
				grid.AddRowItem(new Item { Name = "unsaved" }, false);
				grid.Press(Keys.Escape);
				Assert.Equal(new[] { "new", "unsaved" }, items.Select(i => i.Name));
			}
		}

		[Fact]
		public void AfterTheLastRowIsDeletedTheGridMovesOnRowsThatExist()
		{
			List<Item> items = Items("a", "b", "c");
			using (Form form = new Form())
			{
				UserGrid grid = ShowGrid(form, items);
				grid.PromptOnDelete = false;
				grid.CurrentCell = new DataGridCell(2, 0);
				// Row 2 is the last row. After it is deleted, two rows remain, and moving to row 0
				// must set the binding position to 0.
				grid.DeleteRowItem();
				grid.CurrentCell = new DataGridCell(0, 0);
				Assert.Equal(new[] { "a", "b" }, items.Select(i => i.Name));
				Assert.Equal(0, grid.BindingContext[items].Position);
			}
		}

		[Fact]
		public void RejectedCellEditIsToldOnceAndTheUserStaysOnThatCell()
		{
			List<Item> items = Items("a", "b", "c");
			using (Form form = new Form())
			{
				UserGrid grid = ShowGrid(form, items);
				DataGridValidatedTextBoxColumn name = (DataGridValidatedTextBoxColumn)grid.TableStyles[0].GridColumnStyles[0];
				grid.CurrentCell = new DataGridCell(1, 0);
				// Writes the cell's edit box as typing would, which leaves Name empty.
				name.TextBox.Text = "";
				// Leaving the cell with an empty Name must show the required message once, and the
				// grid keeps (1, 0) as the current cell.
				Assert.Equal(new[] { "Name is required" }, Answering(0, () => grid.CurrentCell = new DataGridCell(2, 1)));
				Assert.Equal(new DataGridCell(1, 0), grid.CurrentCell);
				name.TextBox.Text = "B";
				// With a valid name the move succeeds with no dialog, and "B" is written to the
				// second item.
				Assert.Empty(Answering(0, () => grid.CurrentCell = new DataGridCell(0, 1)));
				Assert.Equal(new[] { "a", "B", "c" }, items.Select(i => i.Name));
				DataGridValidatedTextBoxColumn code = (DataGridValidatedTextBoxColumn)grid.TableStyles[0].GridColumnStyles[1];
				// "x1" cannot be parsed as NullableInt32. Leaving the Code cell therefore shows
				// the type message, and the grid stays at (0, 1).
				code.TextBox.Text = "x1";
				Assert.Equal(new[] { "Invalid Data for Type" }, Answering(0, () => grid.CurrentCell = new DataGridCell(2, 0)));
				Assert.Equal(new DataGridCell(0, 1), grid.CurrentCell);
			}
		}

		[Fact]
		public void FirstRightClickOnAListOpenedUnfocusedEditsThatRow()
		{
			List<Item> items = Items("a", "b", "c");
			object edited = null;
			using (Form form = new Form())
			{
				// The extra button gives the form another control to focus, and the grid is then
				// shown unfocused.
				form.Controls.Add(new Button());
				UserGrid grid = ShowGrid(form, items, false);
				grid.EditItem += (row, rowNum, e) => edited = row;
				// A right press on row 2 must make that row current without any dialog. The first
				// context menu item then edits that row.
				Assert.Empty(Answering(0, () => grid.MousePress(MouseButtons.Right, 2, 1)));
				Assert.Empty(Answering(0, () => grid.ContextMenu.MenuItems[0].PerformClick()));
				Assert.Same(items[2], edited);
			}
		}

		[Fact]
		public void DateCellOpenedAndLeftUnchangedKeepsItsTime()
		{
			List<Item> items = Items("a", "b");
			// Only the first item gets a time of day; the second keeps DateTime's default.
			items[0].When = new DateTime(2020, 1, 2, 10, 30, 0);
			using (Form form = new Form())
			{
				UserGrid grid = ShowColumns(form, items, false, new DataGridValidatedTextBoxColumn { MappingName = "Name" }, new DataGridNullableDateTimePickerColumn { MappingName = "When" });
				// These clicks open the first row's date cell and then leave it without a change.
				// The 10:30 time must survive.
				grid.MouseClick(1, 0);
				grid.MouseClick(0, 1);
				grid.MouseClick(1, 0);
				Assert.Equal(new DateTime(2020, 1, 2, 10, 30, 0), items[0].When);
			}
		}

		[Fact]
		public void ItemUncheckedInASelectionListStaysUncheckedWhenTheUserMovesOn()
		{
			using (Form form = new Form())
			{
				// With SelectionMode on, the test expects two clicks on the same row to check it
				// and then uncheck it.
				UserGrid grid = new UserGrid { Dock = DockStyle.Fill, SelectionMode = true };
				grid.TableStyles.Add(new DataGridTableStyle { MappingName = "ArrayList" });
				grid.TableStyles[0].GridColumnStyles.Add(new DataGridValidatedTextBoxColumn { MappingName = "Name" });
				form.Controls.Add(grid);
				grid.DataSource = new ArrayList(Items("a", "b"));
				form.Show();
				grid.MouseClick(1, 0);
				grid.MouseClick(1, 0);
				grid.MouseClick(0, 1);
				Assert.Empty(grid.SelectedItems);
				// The grid must also accept a null DataSource and read it back as null.
				grid.DataSource = null;
				Assert.Null(grid.DataSource);
			}
		}

		[Fact]
		public void ButtonColumnKeepsWhatItsClickWroteWhenTheUserLeavesTheList()
		{
			List<Item> items = Items("a", "b");
			using (Form form = new Form())
			{
				DataGridButtonColumn button = new DataGridButtonColumn { MappingName = "Name" };
				button.Click += (row, sender, e) => ((Item)row).Name = "picked";
				Button save = new Button { Dock = DockStyle.Bottom };
				form.Controls.Add(save);
				UserGrid grid = ShowColumns(form, items, false, new DataGridValidatedTextBoxColumn { MappingName = "Code" }, button);
				grid.MouseClick(1, 0);
				grid.MouseClick(0, 1);
				// The click goes to the single Button inside the column's SummaryButton. Focus
				// then leaves the grid for the save button, and the name the click wrote must not
				// be overwritten.
				button.SummaryButton.Controls.OfType<Button>().Single().PerformClick();
				save.Focus();
				Assert.Equal(new[] { "picked", "b" }, items.Select(i => i.Name));
			}
		}

		[Fact]
		public void ShowExceptionDialogOpensWithTheTitleAndMessage()
		{
			string title = null, message = null;
			// The test reads the results only after ShowExceptionDialog returns. The timer
			// therefore has to find the dialog while the call waits, record its title and message,
			// and close it.
			Timer timer = new Timer();
			timer.Interval = 200;
			timer.Tick += delegate
			{
				foreach (Form form in Application.OpenForms)
				{
					// The dialog is found by its type name, and its message box by the control
					// name tbExceptionMessage.
					if (form.GetType().Name == "ExceptionDialogBox")
					{
						timer.Stop();
						title = form.Text;
						message = form.Controls["tbExceptionMessage"].Text;
						form.Close();
						return;
					}
				}
			};
			timer.Start();

			ExceptionDialogBox.ShowExceptionDialog(new InvalidOperationException("Save failed"), "Error Saving");
			timer.Dispose();

			Assert.Equal("Error Saving", title);
			Assert.Equal("Save failed", message);
		}
	}
}
