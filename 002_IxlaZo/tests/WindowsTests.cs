using System;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using IxlaZo.Common;
using IxlaZo.Exceptions;
using IxlaZo.Grid;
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
			picker.DateTextChanged += delegate(object sender) { changedBy = sender; };
			Assert.Equal("", picker.Text);
			Assert.Null(FormHelper2.GetNullableOfDateTime(picker.Text));

			picker.Text = "03/04/2021";
			Assert.Same(picker, changedBy);
			Assert.Equal(new DateTime(2021, 3, 4), FormHelper2.GetNullableOfDateTime(picker.Text));

			picker.Text = null;
			Assert.Equal("", picker.Text);
		}

		public class Item
		{
			public string Name { get; set; }
			public NullableInt32 Code { get; set; }
		}

		[Fact]
		public void ClassSorterOrdersByValueWithNullsFirstOrByLookupText()
		{
			Item a = new Item { Name = "a", Code = new NullableInt32(10) };
			Item b = new Item { Name = "b", Code = new NullableInt32(9) };
			Item c = new Item { Name = "c" };
			ArrayList list = new ArrayList { a, b, c };

			list.Sort(new ClassSorter("Code", ListSortDirection.Ascending));
			Assert.Equal(new object[] { c, b, a }, list.ToArray());

			Hashtable lookup = new Hashtable { { 10, "Apple" }, { 9, "Zebra" } };
			list.Sort(new ClassSorter("Code", ListSortDirection.Descending, lookup));
			Assert.Equal(new object[] { b, a, c }, list.ToArray());
		}

		[Fact]
		public void DecoratedListSortsAndSelectsThroughItsDescriptors()
		{
			Item a = new Item { Name = "a" }, b = new Item { Name = "b" };
			TypedListPropertyDecorator decorated = new TypedListPropertyDecorator(new ArrayList { a, b }, "Item");
			PropertyDescriptorCollection properties = decorated.GetItemProperties(null);

			decorated.ApplySort(properties["Name"], ListSortDirection.Descending);
			ObjectPropertyDecorator first = (ObjectPropertyDecorator)decorated[0];
			Assert.Same(b, first.OriginalObject);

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
			ValidatedDataGrid grid = new ValidatedDataGrid { PromptOnDelete = false };
			using (Form form = new Form())
			{
				grid.TableStyles.Add(new DataGridTableStyle { MappingName = "ArrayList" });
				form.Controls.Add(grid);
				grid.DataSource = items;
				form.Show();
				Item added = new Item { Name = "b" };
				grid.AddRowItem(added);
				Assert.Contains(added, items.ToArray());
				grid.DeleteRowItem();
				Assert.DoesNotContain(first, items.ToArray());
			}
		}

		[Fact]
		public void ShowExceptionDialogOpensWithTheTitleAndMessage()
		{
			string title = null, message = null;
			Timer timer = new Timer();
			timer.Interval = 200;
			timer.Tick += delegate
			{
				foreach (Form form in Application.OpenForms)
				{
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
