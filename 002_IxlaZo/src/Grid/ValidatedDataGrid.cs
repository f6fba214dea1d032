/*
 * A data grid that checks cell edits and whole rows as the current cell moves, and lets rows be
 * added, edited, deleted, sorted, dragged and printed. OnCurrentCellChanged, OnValidated and
 * SaveCurrentRow all go through ValidateData, which checks the last edit, then the row's columns,
 * then asks RowChanging handlers to accept the row. A failed check calls ReturnToCell to put the
 * grid back on the bad cell. The fields okToValidate, movingCell, oldCurrentRow,
 * addedRowsToPersist and lastRowValidationPassed are shared by these paths and by the list's
 * ListChanged handler. Rows added through the grid's own new row stay in addedRowsToPersist until
 * a handler accepts them. Cancelling that handler or pressing Escape removes such a row again.
 */
using System;
using System.Windows.Forms;
using System.Collections;
using System.ComponentModel;
using IxlaZo.Common;
using IxlaZo.Common.Collections;
using System.Runtime.CompilerServices;
using System.Reflection;
using System.Drawing;
using IxlaZo.Exceptions;
using System.Drawing.Printing;
using System.Drawing.Drawing2D;

namespace IxlaZo.Grid
{
	public class ValidatedDataGrid : DataGrid
	{
		/// <summary>
		/// Padding added to the font's point size to get one printed row's height; for example, an
		/// 8 point font gives rows 18 units tall.
		/// </summary>
		private const int PRINTING_VERTICAL_CELL_LEEWAY = 10;
	
		/// <summary>
		/// Index of the next data row to print. PrintDataGrid carries it from page to page and
		/// resets it to 0 on page 1.
		/// </summary>
		int lastPrintedRowCount = 0;
		/// <summary>
		/// Cell that has just become current; at the end of OnCurrentCellChanged it becomes the old
		/// cell.
		/// </summary>
		int newCurrentRow;
		int newCurrentCol;
		/// <summary>
		/// Cell that was current before the latest move; it is the one validated when the grid
		/// leaves it.
		/// </summary>
		int oldCurrentRow = 0;
		int oldCurrentCol = 0;
		Color disabledColor = SystemColors.ControlLight;
		Color disabledSelectedColor = Color.Blue;
		/// <summary>
		/// While false, OnCurrentCellChanged validates nothing, so moves the grid makes by itself
		/// (returning to a bad cell, rebinding) raise no second message; ValidateData always sets
		/// it back to true.
		/// </summary>
		bool okToValidate = true;
		/// <summary>
		/// True only while OnCurrentCellChanged runs ValidateData; ReturnToCell then posts its move
		/// instead of making it at once.
		/// </summary>
		bool movingCell = false;
		/// <summary>
		/// Cached list of the base grid's internal row objects, filled by GetRowProperties and set
		/// to null whenever the rows may have changed.
		/// </summary>
		ArrayList rowProperties = null;
		/// <summary>
		/// Property and direction of the last header sort, used to flip the direction on a repeat
		/// click of the same column.
		/// </summary>
		string lastSortedProperty = null;
		ListSortDirection lastSortDirection = ListSortDirection.Ascending;
		
		protected string m_validationCaption = "Validation Error";
		protected string m_confirmDeleteMessage = "Are you sure you want to delete this item?";
		protected string m_confirmDeleteCaption = "Confirm Delete";
		protected bool m_promptOnDelete = true;
		protected bool m_singleClickBooleanColumns = true;

		public event RowChangingEventHandler RowChanging;

		public event RowDeletingEventHandler RowDeleting;
		
		public event EditItemEventHandler EditItem;
		
		public event AddItemEventHandler AddItem;
		
		public event RowMovedEventHandler RowMoved;
		
		public event GetCellBackgroundColor GetCellBackgroundColor;
		
		public event ItemCheckEventHandler SelectedItemChecked;

		bool inTabKey = false;
		/// <summary>
		/// Hit-test result from the last right press or from any mouse up; context menu actions and
		/// the double-click check both read it.
		/// </summary>
		DataGrid.HitTestInfo lastRightMouseUpHTI;
		/// <summary>
		/// Row selected through its row header, or -1 when none; it is unselected on the next click
		/// in a cell or header.
		/// </summary>
		int oldSelectedRow = -1;
		DateTime lastMouseClickTime = DateTime.Now;
		/// <summary>
		/// Indexes of rows added but not yet accepted by a RowChanging handler; such rows are
		/// reported with newRow true and can be removed by Escape or a cancelled change.
		/// </summary>
		IntegerCollection addedRowsToPersist = new IntegerCollection();
		/// <summary>
		/// Result of the last validation, returned by SaveCurrentRow; while false, a new row the
		/// grid adds is removed at once in the ListChanged handler.
		/// </summary>
		bool lastRowValidationPassed = true;
		protected bool m_allowDeleteKey = true;
		/// <summary>
		/// True while AddRowItem adds to the list, so the ItemAdded notice it causes is not taken
		/// for the grid's own new row.
		/// </summary>
		bool manuallyAdding = false;
		protected MenuItem editMenu;
		protected MenuItem addMenu;
		protected MenuItem deleteMenu;
		/// <summary>
		/// Set on a left press on a row header when row drag is enabled; while true, mouse moves
		/// draw the drop line and mouse up moves the row.
		/// </summary>
		bool okToDrag = false;

		bool enableRowDrag = false;
		/// <summary>
		/// Row under the press and row now under the pointer during a drag; MoveRowFromTo moves
		/// from the first to the second.
		/// </summary>
		int mouseDownRow;
		int currentMouseRow;
		/// <summary>
		/// True once a drop line has been drawn, so the next row change erases it first; oldY is
		/// the pointer height at that time.
		/// </summary>
		bool movingMouseDown = false;
		int oldY;
		bool selectionMode = false;
		/// <summary>
		/// Kept so the TableStyles listener is attached once and can be detached when selection
		/// mode is turned off.
		/// </summary>
		CollectionChangeEventHandler tableStyleChangeListener;
		bool selectedItemHighlighted = true;
		bool showEditOnDoubleClick = false;

		/// <summary>
		/// The MouseUp handler runs only when OnMouseUp calls the base, which raises MouseUp; a
		/// finished row drag skips it.
		/// </summary>
		public ValidatedDataGrid() : base()
		{
			BuildContextMenu();
			this.MouseUp += new MouseEventHandler(ValidatedDataGrid_MouseUp);
		}

		/// <summary>
		/// Selection mode has to be on before table styles are added, because only then does the
		/// listener put the checkbox column in front.
		/// </summary>
		public ValidatedDataGrid(bool selectionMode) : this()
		{
			SelectionMode = selectionMode;
		}

		/// <summary>
		/// Row indexes kept for an earlier list mean nothing for a new one, so all tracking state
		/// goes back to its start values and pending added rows are forgotten.
		/// </summary>
		protected void Reinitialize()
		{
			this.oldCurrentRow = 0;
			this.oldCurrentCol = 0;
			this.okToValidate = true;
			this.inTabKey = false;
			this.oldSelectedRow = -1;
			this.addedRowsToPersist = new IntegerCollection();
			this.lastRowValidationPassed = true;
			this.manuallyAdding = false;
			this.rowProperties = null;
		}

		/// <summary>
		/// Method: ShowAddRow
		/// Method to show or hide the new row for the given grid
		/// </summary>
		/// <param name="showAddRow">bool - true or false to show the add row</param>
		public void ShowAddRow(bool showAddRow)
		{
			// Only an IValidatedList source is changed; for any other source the call does
			// nothing.
			if(DataSource is IValidatedList)
			{
				((IValidatedList)DataSource).SetAllowNew(showAddRow);
				RefreshDataSource();
			}
		}
		
		/// <summary>
		/// The three items are kept in fields so the ShowXxxMenu properties can take them out and
		/// put them back; an item put back is added at the end of the menu.
		/// </summary>
		protected void BuildContextMenu()
		{
			ContextMenu = new ContextMenu();
			editMenu = new MenuItem("Edit...");
			addMenu = new MenuItem("New...");
			deleteMenu = new MenuItem("Delete");
			
			editMenu.Click += new EventHandler(editMenu_Click);
			addMenu.Click += new EventHandler(addMenu_Click);
			deleteMenu.Click += new EventHandler(deleteMenu_Click);
			
			this.ContextMenu.MenuItems.Add(editMenu);
			this.ContextMenu.MenuItems.Add(addMenu);
			this.ContextMenu.MenuItems.Add(deleteMenu);
		}

		/// <summary>
		/// Checks only the flag a DataGridValidatedTextBoxColumn keeps for its last edit, not the
		/// stored value. On failure it shows the message, turns validation off so the move back
		/// raises no second check, returns to the cell and clears the bad text. With no table
		/// style, or for any other kind of column, it returns true.
		/// </summary>
		protected bool ValidateCellLastEdit(int rowNum, int colNum)
		{
			if(this.TableStyles.Count != 0)
			{
				DataGridColumnStyle style = this.TableStyles[0].GridColumnStyles[colNum];
				if(style is DataGridValidatedTextBoxColumn)
				{
					DataGridValidatedTextBoxColumn validatedflag = (DataGridValidatedTextBoxColumn) style;
					if(!validatedflag.LastEditValid)
					{
						MessageBox.Show(validatedflag.LastInvalidErrorMessage,m_validationCaption);
						this.okToValidate=false;
						ReturnToCell(rowNum, colNum);
						validatedflag.ResetLastInvalidText();
						return false;
					}
				}
			}
			return true;
		}

		/// <summary>
		/// Gives the list, for each lookup column, that column's value-member dictionary under the
		/// column's MappingName; it needs a first table style.
		/// </summary>
		private void SetLookupValueFromColumns(ILookupList lookupList)
		{
			foreach(DataGridColumnStyle dataGridColumnStyle in TableStyles[0].GridColumnStyles)
			{
				if(dataGridColumnStyle is DataGridLookupTextBoxColumn)
				{
					DataGridLookupTextBoxColumn column = (DataGridLookupTextBoxColumn)dataGridColumnStyle;
					lookupList.SetPropertyLookup(dataGridColumnStyle.MappingName, column.GetDataSourceDictionaryByValueMember());
				}
			}
		}
		
		/// <summary>
		/// This hides the base property, so only callers that see the grid as ValidatedDataGrid get
		/// the wrapping and AllowNew carry-over below.
		/// </summary>
		public new object DataSource
		{
			get
			{
				return base.DataSource;
			}
			set
			{
				// In selection mode a plain list is wrapped so each row gains the selected
				// property shown in the checkbox column; the wrapper gets the list's runtime type
				// name.
				if(SelectionMode && value != null && !(value is TypedListPropertyDecorator))
				{
					TypedListPropertyDecorator decorator = new TypedListPropertyDecorator(
						(IList)value, value.GetType().Name);
					value = decorator;
				}
				// A new validated list takes AllowNew from the binding list it replaces, so a new
				// row that ShowAddRow turned off stays off.
				if(this.DataSource !=null && this.DataSource is IBindingList && value is IValidatedList)
				{
					((IValidatedList)value).SetAllowNew(((IBindingList)DataSource).AllowNew);
				}
				base.DataSource = value;
			}
		}

		/// <summary>
		/// Returns the style's columns with a new enabled checkbox column, bound to the selected
		/// property, put in front; OnSelectedItemChecked relies on that column being index 0. The
		/// column is also kept in selectedColumn so IsSelectedItemHighlighted can reach it later.
		/// </summary>
		DataGridColumnStyle[] GetSelectableColumnStyles(DataGridTableStyle tableStyle)
		{
			selectedColumn = new DisabledDataGridBoolColumn();
			selectedColumn.MappingName = ObjectPropertyDecorator.SELECTED_PROPERTY_NAME;
			selectedColumn.HeaderText = "";
			selectedColumn.Disabled = false;
			selectedColumn.IsSelectedItemHighlighted = this.selectedItemHighlighted;
			ArrayList styles = new ArrayList();
			styles.Add(selectedColumn);
			if(this.TableStyles[0].GridColumnStyles != null)
			{
				for(int i = 0; i < tableStyle.GridColumnStyles.Count; i++)
				{
					styles.Add(tableStyle.GridColumnStyles[i]);
				}
			}
			return (DataGridColumnStyle[])styles.ToArray(typeof(DataGridColumnStyle));
		}

		/// <summary>
		/// The base runs first so the grid is bound before the list is hooked and the state is
		/// reset; RefreshCurrentDataSource sets the source twice, so this runs twice for it.
		/// </summary>
		protected override void OnDataSourceChanged(EventArgs e)
		{
			base.OnDataSourceChanged(e);
			if(DataSource is IBindingList)
			{
				((IBindingList)DataSource).ListChanged += 
					new ListChangedEventHandler(ValidatedDataGrid_ListChanged);
			}
			if(DataSource is ILookupList)
			{
				SetLookupValueFromColumns((ILookupList)DataSource);
			}
			this.Reinitialize();
		}

		/// <summary>
		/// Unlike ValidateCellLastEdit, this asks the column whether the stored value of the whole
		/// row is valid; it needs a first table style.
		/// </summary>
		protected bool ValidateCell(int rowNum, int colNum)
		{
			DataGridColumnStyle style = this.TableStyles[0].GridColumnStyles[colNum];
			if(style is DataGridValidatedTextBoxColumn)
			{
				DataGridValidatedTextBoxColumn validatedflag = (DataGridValidatedTextBoxColumn) style;
				if(!validatedflag.IsRowValid(rowNum))
				{
					MessageBox.Show(validatedflag.ErrorMessage,m_validationCaption);
					this.okToValidate=false;
					ReturnToCell(rowNum, colNum);
					return false;
				}
			}
			return true;
		}

		/// <summary>
		/// Stops at the first failing column, so only one message is shown and the grid returns to
		/// that column.
		/// </summary>
		protected bool ValidateRow(int rowNum)
		{
			int cols = this.TableStyles[0].GridColumnStyles.Count;
			for(int i=0; i<cols; i++)
			{
				bool validFlag = this.ValidateCell(rowNum, i);
				if(!validFlag)
				{
					return false;
				}
			}
			return true;
		}
		
		/// <summary>
		/// Runs the full row check and RowChanging for the current cell, for use before saving.
		/// With no table style or an empty list it returns the result of the previous validation.
		/// </summary>
		public bool SaveCurrentRow()
		{
			if(this.TableStyles.Count > 0 && ((IList)DataSource).Count > 0)
			{
				ValidateData(CurrentCell.RowNumber, CurrentCell.ColumnNumber, true);
			}
			return lastRowValidationPassed;
		}

		/// <summary>
		/// When focus leaves the grid only the last edit is checked, not the row; a Tab key that
		/// was the last dialog key skips even that.
		/// </summary>
		protected override void OnValidated(EventArgs e)
		{
			base.OnValidated(e);
			if(inTabKey == false)
			{
				ValidateData(CurrentCell.RowNumber, CurrentCell.ColumnNumber, false);
			}
		}

		/// <summary>
		/// Example: after editing row 3 the user moves to row 4. The last edit is checked, then
		/// every column of row 3, then RowChanging is raised with newRow true if row 3 is a pending
		/// added row. A cancel removes a pending row and goes back; an accepted pending row leaves
		/// the set and the list is refreshed. Any failure leaves lastRowValidationPassed false.
		/// </summary>
		protected void ValidateData(int rowNum, int colNum, bool validateRow)
		{
			okToValidate = this.ValidateCellLastEdit(rowNum, colNum);
			if(!okToValidate)
			{
				lastRowValidationPassed = false;
			}
			if(okToValidate && validateRow)
			{
				lastRowValidationPassed = ValidateRow(rowNum);
				if(lastRowValidationPassed)
				{
					CancelEventArgs e = new CancelEventArgs();
					OnRowChanging(rowNum, addedRowsToPersist.Contains(rowNum), e);
					if(e.Cancel)
					{
						// RemoveAddRow only touches a pending added row; an existing row stays and
						// the grid goes back to it.
						RemoveAddRow(rowNum);
						ReturnToCell(rowNum, colNum);
						lastRowValidationPassed = false;
					}
					else
					{
						if(addedRowsToPersist.Contains(rowNum))
						{
							addedRowsToPersist.Remove(rowNum);
							RefreshDataSource();
						}
					}
				}
			}
			okToValidate = true;
		}

		/// <summary>
		/// A change inside one row checks only the last edit; a change of row checks the whole old
		/// row.
		/// </summary>
		protected override void OnCurrentCellChanged(EventArgs e)
		{
			base.OnCurrentCellChanged(e);

			newCurrentRow = this.CurrentCell.RowNumber;
			newCurrentCol = this.CurrentCell.ColumnNumber;

			// The count test skips validation when the old row no longer exists, for example after
			// the last row was deleted.
			if(okToValidate && ((IList)DataSource).Count > oldCurrentRow)
			{
				movingCell = true;
				ValidateData(oldCurrentRow, oldCurrentCol, (oldCurrentRow != newCurrentRow));
				movingCell = false;
			}
			oldCurrentRow = newCurrentRow;
			oldCurrentCol = newCurrentCol;
		}

		/// <summary>
		/// Puts the grid back on a cell that failed its check. While the grid is still moving to
		/// another cell it ignores a new current cell, so the move back is posted to run once that
		/// move ends, without validating again.
		/// </summary>
		private void ReturnToCell(int rowNum, int colNum)
		{
			if(movingCell)
			{
				BeginInvoke(new MethodInvoker(delegate
				{
					okToValidate = false;
					ReturnToCell(rowNum, colNum);
					okToValidate = true;
				}));
				return;
			}
			this.CurrentCell = new DataGridCell(rowNum, colNum);
			this.CurrentRowIndex = rowNum;
		}

		public string ValidationCaption
		{
			get
			{
				return m_validationCaption;
			}
			set
			{
				m_validationCaption = value;
			}
		}
		
		/// <summary>
		/// Handlers get the caller's own object, not the selection wrapper. With no handler the
		/// change is never cancelled. An accepted new row clears the row cache because row objects
		/// may be rebuilt.
		/// </summary>
		protected virtual void OnRowChanging(int rowNum, bool newRow, CancelEventArgs e)
		{
			if(RowChanging != null)
			{
				object rowItem = GetOriginalRowObject(rowNum);
				RowChanging(rowItem, rowNum, newRow, e);
				if(newRow)
				{
					rowProperties = null;
				}
			}
		}

		/// <summary>
		/// The row deleted is the current cell's row; handlers get its original object and newRow
		/// false.
		/// </summary>
		protected virtual void OnRowDeleting(CancelEventArgs e)
		{
			if(RowDeleting != null)
			{
				object rowItem = GetOriginalRowObject(CurrentCell.RowNumber);
				RowDeleting(rowItem, CurrentCell.RowNumber, false, e);
				rowProperties = null;
			}
		}
		
		protected virtual void OnRowMoved(object rowItem, int oldRowNum, int newRowNum)
		{
			if(RowMoved != null)
			{
				RowMoved(rowItem, oldRowNum, newRowNum);
			}			
		}
		
		/// <summary>
		/// The item is taken as already stored, so no RowChanging with newRow true follows for it.
		/// </summary>
		public void AddRowItem(object item)
		{
			AddRowItem(item, true);
		}
		
		/// <summary>
		/// A binding list raises ItemAdded for this Add; manuallyAdding keeps that notice from
		/// marking the row as the grid's own new row. An array is replaced by a longer copy, which
		/// rebinds the grid and resets its tracking. A fixed-size list that is not an array is left
		/// as it is.
		/// </summary>
		public void AddRowItem(object item, bool isAlreadyPersisted)
		{
			manuallyAdding = true;
			
			if(DataSource is IBindingList)
			{
				((IBindingList)DataSource).Add(item);
			}
			else if(DataSource is IList)
			{
				// An array cannot grow, so it is copied; any other list takes the item itself.
				if(((IList)DataSource).IsFixedSize)
				{
					if(DataSource is Array)
					{
						Type elementType = ((Array)DataSource).GetType().GetElementType();
						ArrayList arrayList = new ArrayList((Array)DataSource);
						arrayList.Add(item);
						DataSource = arrayList.ToArray(elementType);
					}
				}
				else
				{
					((IList)DataSource).Add(item);
					RefreshCurrentDataSource();
				}
			}
			
			// Example: a list of 5 items becomes 6 and row 5 is marked pending, so its first row
			// change raises RowChanging with newRow true.
			if(!isAlreadyPersisted)
			{
				// The item is added at the end, so its row is the list's last.
				addedRowsToPersist.Add(((IList)DataSource).Count - 1);
			}
			
			manuallyAdding = false;
		}
		
		/// <summary>
		/// Returns false only when the user answers No. A list that forbids removal, a cancelled
		/// RowDeleting and a finished delete all return true.
		/// </summary>
		public bool DeleteRowItem()
		{
			if(DataSource is IBindingList && !((IBindingList)DataSource).AllowRemove)
			{
				return true;
			}
			if(!m_promptOnDelete || 
				MessageBox.Show(m_confirmDeleteMessage, m_confirmDeleteCaption, 
				MessageBoxButtons.YesNo) == DialogResult.Yes)
			{
				CancelEventArgs e = new CancelEventArgs();
				
				// A pending added row was never reported to handlers, so its delete is not
				// reported either.
				if(!addedRowsToPersist.Contains(CurrentRowIndex)) OnRowDeleting(e);
				
				if(e.Cancel == true)
				{
					return true;
				}
				
				// The edit of the row going away is dropped, so no later commit writes its text
				// into another row. Pending validation errors are cleared before removal so the
				// vanished row does not trigger a validation message.
				EndEdit(TableStyles[0].GridColumnStyles[CurrentCell.ColumnNumber], CurrentCell.RowNumber, true);
				MakeAllColumnsValid();
				// The selection is dropped while its rows still exist; Mono's grid would otherwise
				// clear a selected last row after it is gone and fail.
				ResetSelection();

				// The item removed is the currency manager's current one, which the context menu
				// has moved to the clicked row before calling here.
				if(DataSource is IBindingList)
				{
					((IBindingList)DataSource).Remove(this.BindingContext[DataSource].Current);
				}
				else if(DataSource is IList)
				{
					// An array is rebuilt without the item and assigned again, which rebinds the
					// grid; ArrayList.Remove drops the first item equal to it.
					if(((IList)DataSource).IsFixedSize)
					{
						if(DataSource is Array)
						{
							Type elementType = ((Array)DataSource).GetType().GetElementType();
							ArrayList arrayList = new ArrayList((Array)DataSource);
							arrayList.Remove(this.BindingContext[DataSource].Current);
							DataSource = arrayList.ToArray(elementType);
						}
					}
					else
					{
						((IList)DataSource).Remove(this.BindingContext[DataSource].Current);
						RefreshCurrentDataSource();
					}
				}
				return true;
			}
			else return false;
		}

		/// <summary>
		/// Setting DataSource to null and back forces the grid to rebind, which also runs
		/// OnDataSourceChanged and resets the tracking state. A plain list tells nobody of its
		/// changes, so the list's position is then brought onto a row that exists; that move is
		/// not the user's, so it validates no row.
		/// </summary>
		protected void RefreshCurrentDataSource()
		{
			object dataSource = DataSource;
			DataSource = null;
			DataSource = dataSource;
			okToValidate = false;
			RefreshDataSource();
			okToValidate = true;
		}
		
		/// <summary>
		/// Returns true and refreshes when no handler cancels, including when no EditItem handler
		/// is attached.
		/// </summary>
		public bool EditRowItem()
		{
			CancelEventArgs cancelEvent = new CancelEventArgs();
			OnEditItem(cancelEvent);
			
			if(!cancelEvent.Cancel)
			{
				RefreshDataSource();
				return true;
			}
			else
			{
				return false;
			}			
		}
		
		/// <summary>
		/// Returns true unless a handler cancels; with no AddItem handler nothing is added and the
		/// result is still true.
		/// </summary>
		public bool AddRowItem()
		{
			CancelEventArgs cancelEvent = new CancelEventArgs();
			OnAddItem(cancelEvent);
			return !cancelEvent.Cancel;
		}

		/// <summary>
		/// Any exception from the key handling is shown in a dialog and the key is reported as not
		/// handled.
		/// </summary>
		protected override bool ProcessDialogKey(Keys keyData)
		{
			try
			{
				// Set on every dialog key, so only a Tab that came just before focus left keeps
				// OnValidated from checking.
				inTabKey = keyData == Keys.Tab;
				if(keyData == Keys.Delete && !m_allowDeleteKey)
				{
					return true;
				}
				// Delete removes the item only when its whole row is selected; otherwise the key
				// goes to the base grid as usual.
				if(keyData == Keys.Delete && IsSelected(CurrentRowIndex))
				{
					// A refused delete leaves the row: the key does not reach the base grid.
					DeleteRowItem();
					return true;
				}
				else if(keyData == Keys.Escape)
				{
					// Escape on a pending added row removes it before the base grid handles the
					// key.
					if(addedRowsToPersist.Contains(CurrentRowIndex))
					{
						this.RemoveAddRow(CurrentRowIndex);
					}
				}
				return base.ProcessDialogKey(keyData);
			}
			catch(Exception ex)
			{
				ExceptionDialogBox.ShowExceptionDialog(ex, null);
				return false;
			}
		}

		public string ConfirmDeleteMessage
		{
			get
			{
				return m_confirmDeleteMessage;
			}
			set
			{
				m_confirmDeleteMessage = value;
			}
		}

		public string ConfirmDeleteCaption
		{
			get
			{
				return m_confirmDeleteCaption;
			}
			set
			{
				m_confirmDeleteCaption = value;
			}
		}

		public bool PromptOnDelete
		{
			get
			{
				return m_promptOnDelete;
			}
			set
			{
				m_promptOnDelete = value;
			}
		}

		/// <summary>
		/// Marks every validated column's last edit as valid and hides its edit box, and sets the
		/// last result to passed so new rows are no longer blocked.
		/// </summary>
		private void MakeAllColumnsValid()
		{
			this.lastRowValidationPassed = true;
			int cols = this.TableStyles[0].GridColumnStyles.Count;
			for(int i=0; i<cols; i++)
			{
				DataGridColumnStyle style = this.TableStyles[0].GridColumnStyles[i];
				if(style is DataGridValidatedTextBoxColumn)
				{
					DataGridValidatedTextBoxColumn validatedflag = (DataGridValidatedTextBoxColumn) style;
					validatedflag.LastEditValid=true;
					validatedflag.TextBox.Visible = false;
				}
			}
		}
		
		/// <summary>
		/// Only pending added rows are removed, so a cancel or Escape never deletes an existing
		/// row; the removal itself raises ItemDeleted on a binding list.
		/// </summary>
		protected void RemoveAddRow(int rowNum)
		{
			if(addedRowsToPersist.Contains(rowNum))
			{
				addedRowsToPersist.Remove(rowNum);
				((IList)DataSource).RemoveAt(rowNum);
			}
		}
		
		/// <summary>
		/// Keeps the tracking state in step with changes made to a binding list, whether by the
		/// grid or by other code.
		/// </summary>
		private void ValidatedDataGrid_ListChanged(object sender, ListChangedEventArgs e)
		{
			if(e.ListChangedType == ListChangedType.ItemDeleted)
			{
				// Any deletion moves the old row back one, never below 0; for example, old row 4
				// becomes 3, so ValidateData reads a row that still exists.
				if(oldCurrentRow != 0)
				{
					oldCurrentRow--;
				}
				this.MakeAllColumnsValid();
			}
			else if(e.ListChangedType == ListChangedType.ItemAdded)
			{
				// An add not made by AddRowItem is taken as the grid's own new row: the validated
				// columns' edit boxes stop causing validation and the row is marked pending.
				if(!manuallyAdding)
				{
					DisableColumnValidation();
					addedRowsToPersist.Add(e.NewIndex);
					// While the last row is invalid a new row is removed again at once, so the
					// user stays on the bad row.
					if(!lastRowValidationPassed)
					{
						RemoveAddRow(e.NewIndex);
					}
				}
			}
		}
		
		private void DisableColumnValidation()
		{
			foreach(DataGridColumnStyle style in this.TableStyles[0].GridColumnStyles)
			{
				if(style is DataGridValidatedTextBoxColumn)
				{
					((DataGridValidatedTextBoxColumn)style).TextBox.CausesValidation = false;
				}	
			}		
		}

		/// <summary>
		/// During a drag, each time the pointer enters another row the old line is erased and a new
		/// one drawn; returning skips the base, so the selection does not change while dragging.
		/// </summary>
		protected override void OnMouseMove(MouseEventArgs e)
		{
			if(enableRowDrag && okToDrag)
			{
				try
				{
					HitTestInfo hit = HitTest(e.X, e.Y);
					if(hit.Row != currentMouseRow)
					{
						if(movingMouseDown)
						{
							EraseLine(oldY);
						}
						currentMouseRow = hit.Row;
						oldY = e.Y;
						movingMouseDown = true;
						// The line goes under the target row when dragging down and above it when
						// dragging up; for example, a drag from row 2 to row 5 draws under row 5.
						if(mouseDownRow < hit.Row)
						{
							DrawLine(GetCellBounds(hit.Row, 0).Bottom);					
						}
						else
						{
							DrawLine(GetCellBounds(hit.Row, 0).Top);
						}
					}
					return;
				}
				catch
				{
				}
			}
			// Any exception in the drag code falls through to here. Moves with the left button
			// down are kept from the base grid, while other moves reach it.
			if(e.Button != MouseButtons.Left)
			{
				base.OnMouseMove(e);
			}
		}

		/// <summary>
		/// Any exception is shown in a dialog rather than passed on.
		/// </summary>
		protected override void OnMouseDown(MouseEventArgs e)
		{
			try
			{
				HitTestInfo hit = HitTest(new Point(e.X, e.Y));
				mouseDownRow = hit.Row;
				// Mono shows the context menu on the right press, before its mouse up. It gives the
				// grid no focus on that press, so the grid is focused here: the cell it leaves is then
				// open with its own text, not an empty edit box, when the base grid commits it.
				if(e.Button == MouseButtons.Right)
				{
					lastRightMouseUpHTI = hit;
					if(!ContainsFocus) Focus();
				}
				// A press on the row-resize edge never starts a drag, so resizing a row still
				// works; a drag needs a left press on a row header.
				if(enableRowDrag)
				{
					if(hit.Type == HitTestType.RowResize)
					{
						okToDrag = false;
					}
					else
					{
						okToDrag = hit.Type == HitTestType.RowHeader && e.Button == MouseButtons.Left;
						currentMouseRow = hit.Row;
						movingMouseDown = false;
					}
				}
				// A click in a cell drops the row selected earlier through a header, if that row
				// still exists.
				if(hit.Type == HitTestType.Cell)
				{
					if(oldSelectedRow > -1 && oldSelectedRow < ((IList)DataSource).Count)
					{
						UnSelect(oldSelectedRow);				
					}
					oldSelectedRow = -1;
					base.OnMouseDown(e);
				}
				else if(hit.Type == HitTestType.RowHeader)
				{
					if(oldSelectedRow > -1 && oldSelectedRow < ((IList)DataSource).Count)
					{
						UnSelect(oldSelectedRow);
					}
					// With Shift held the base grid is skipped and the cell is set directly, so
					// exactly one row ends up selected.
					if((ModifierKeys & Keys.Shift) == 0)
					{
						base.OnMouseDown(e);
					}
					else
					{
						CurrentCell = new DataGridCell(hit.Row, hit.Column);
					}
					Select(hit.Row);
					oldSelectedRow = hit.Row;
				}
				else if(hit.Type == HitTestType.ColumnHeader)
				{
					// SortData returns false only for binding lists, which then get the base
					// grid's own header handling.
					if(!SortData(hit.Column))
					{
						base.OnMouseDown(e);
					}
				}
				else
				{
					base.OnMouseDown(e);
				}
			}
			catch(Exception ex)
			{
				ExceptionDialogBox.ShowExceptionDialog(ex, "Mouse Down Error");
			}
		}

		/// <summary>
		/// Clicking the same column again flips the direction between ascending and descending;
		/// another column starts at ascending. For example, Name gives ascending, Name again
		/// descending, Name again ascending, then Age ascending. Any source that is not a binding
		/// list returns true, so the base grid gets no header click.
		/// </summary>
		protected bool SortData(int columnIndex)
		{
			if(!(DataSource is IBindingList))
			{
				if(DataSource is IList)
				{
					DataGridColumnStyle columnStyle = this.TableStyles[0].GridColumnStyles[columnIndex];
					string propertyName = columnStyle.MappingName;
					ListSortDirection sortDirection = ListSortDirection.Ascending;
					// Ascending is the default, so a click on a new column or after a descending
					// sort always sorts ascending.
					if(propertyName.Equals(lastSortedProperty) && lastSortDirection == ListSortDirection.Ascending)
					{
						sortDirection = ListSortDirection.Descending;
					}
					
					ClassSorter classSorter = new ClassSorter(propertyName, sortDirection);
					if(columnStyle is DataGridLookupTextBoxColumn)
					{
						DataGridLookupTextBoxColumn lookupTextBoxColumn = ((DataGridLookupTextBoxColumn)columnStyle);
						classSorter = new ClassSorter(propertyName, sortDirection, 
							lookupTextBoxColumn.GetDataSourceDictionaryByValueMember());
					}
					else
					{
						classSorter = new ClassSorter(propertyName, sortDirection);
					}
					// Arrays and ArrayLists are sorted in place; any other list is rebuilt in
					// sorted order. Refresh only repaints, it does not rebind.
					if(DataSource is Array)
					{
						Array.Sort((Array)DataSource, classSorter);
						this.Refresh();
					}
					else if(DataSource is ArrayList)
					{
						((ArrayList)DataSource).Sort(classSorter);
						this.Refresh();
					}
					else if(DataSource is IList)
					{
						SortIList((IList)DataSource, classSorter);
						this.Refresh();
					}
					lastSortedProperty = propertyName;
					lastSortDirection = sortDirection;
				}
				return true;
			}
			return false;
		}

		/// <summary>
		/// Copies the items, sorts the copy, then clears the list and adds them back, so the list
		/// must allow Clear and Add.
		/// </summary>
		private void SortIList(IList list, ClassSorter classSorter)
		{
			ArrayList sortList = new ArrayList(list);
			sortList.Sort(classSorter);
			list.Clear();
			foreach(object listItem in sortList)
			{
				list.Add(listItem);
			}
		}

		/// <summary>
		/// Any exception is shown in a dialog rather than passed on.
		/// </summary>
		protected override void OnMouseUp(MouseEventArgs e)
		{
			try
			{
				// A finished drag skips the base, so the MouseUp event, and with it the
				// single-click checkbox toggle, does not fire.
				if(enableRowDrag && okToDrag)
				{
					EraseLine(oldY);
					MoveRowFromTo(mouseDownRow,currentMouseRow);
				}
				else
				{
					base.OnMouseUp(e);
				}
				okToDrag = false;
				// Two mouse ups on the same row within 500 ms open the edit; for example, ups at 0
				// ms and 400 ms on row 3 call EditRowItem.
				if(showEditOnDoubleClick && lastRightMouseUpHTI != null)
				{
					HitTestInfo hitTestInfo = this.HitTest(new Point(e.X, e.Y));
					// Row -1 means the pointer is over no data row, so no edit is opened there.
					if(hitTestInfo.Row != -1
						&& hitTestInfo.Row == lastRightMouseUpHTI.Row
						&& DateTime.Now.Subtract(lastMouseClickTime).TotalMilliseconds <= 500)
					{
						EditRowItem();
					}
				}
				lastRightMouseUpHTI = HitTest(new Point(e.X, e.Y));
				lastMouseClickTime = DateTime.Now;
				// Releasing over a row header without drag enabled locks the pressed row's height
				// in multi-line columns.
				if(!enableRowDrag && lastRightMouseUpHTI.Type == HitTestType.RowHeader)
				{
					LockMultlineRowHeight(mouseDownRow);
				}
			}
			catch(Exception ex)
			{
				ExceptionDialogBox.ShowExceptionDialog(ex, "Mouse Up Error");
			}
		}

		/// <summary>
		/// Context menu actions act on the cell at the last right press or mouse up, not at the
		/// menu's position.
		/// </summary>
		private void SetCurrentCellAtMouseLocation()
		{
			CurrentCell = new DataGridCell(lastRightMouseUpHTI.Row,
				lastRightMouseUpHTI.Column);
		}
		
		/// <summary>
		/// Unwraps the selection wrapper so callers get the object they bound.
		/// </summary>
		public object GetOriginalCurrentRowObject()
		{
			object rowObject = this.BindingContext[DataSource].Current;
			if(rowObject is ObjectPropertyDecorator)
			{
				rowObject = ((ObjectPropertyDecorator)rowObject).OriginalObject;
			}
			return rowObject;
		}

		/// <summary>
		/// Reads by index from the bound list, which in selection mode is the wrapped list, then
		/// unwraps.
		/// </summary>
		private object GetOriginalRowObject(int index)
		{
			object rowObject = ((CurrencyManager)this.BindingContext[DataSource]).List[index];
			if(rowObject is ObjectPropertyDecorator)
			{
				rowObject = ((ObjectPropertyDecorator)rowObject).OriginalObject;
			}
			return rowObject;
		}
		
		/// <summary>
		/// Handlers get the current row's original object and index; a refresh follows only when
		/// they do not cancel.
		/// </summary>
		protected void OnEditItem(CancelEventArgs cancelEventArgs)
		{
			if(EditItem != null)
			{
				EditItem(GetOriginalCurrentRowObject(), CurrentRowIndex, cancelEventArgs);
				if(!cancelEventArgs.Cancel)
				{
					// Refresh needed for decorator based grids
					RefreshDataSource();
				}
			}
		}

		/// <summary>
		/// The handler returns the new item or null; a returned item is added as already stored,
		/// and null adds nothing.
		/// </summary>
		protected void OnAddItem(CancelEventArgs cancelEventArgs)
		{
			if(AddItem != null)
			{
				object newItem = AddItem(cancelEventArgs);
				if(newItem != null)
				{
					AddRowItem(newItem);				
				}
			}
		}
		
		/// <summary>
		/// The current cell is moved to the clicked cell first, so the edit acts on the row that
		/// was clicked.
		/// </summary>
		private void editMenu_Click(object sender, EventArgs e)
		{
			try
			{
				SetCurrentCellAtMouseLocation();
				this.Focus();
				EditRowItem();
			}
			catch(Exception ex)
			{
				ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Item");
			}
		}
		
		/// <summary>
		/// Adding does not depend on the clicked row, so the current cell is left where it is.
		/// </summary>
		private void addMenu_Click(object sender, EventArgs e)
		{
			try
			{
				CancelEventArgs cancelEventArgs = new CancelEventArgs();
				this.Focus();
				OnAddItem(cancelEventArgs);
			}
			catch(Exception ex)
			{
				ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Item");
			}
		}
		
		private void deleteMenu_Click(object sender, EventArgs e)
		{
			try
			{
				SetCurrentCellAtMouseLocation();
				this.Focus();
				DeleteRowItem();
			}
			catch(Exception ex)
			{
				ExceptionDialogBox.ShowExceptionDialog(ex, "Error Deleting Item");
			}
		}
		
		public string AddMenuText
		{
			get
			{
				return addMenu.Text;
			}
			set
			{
				addMenu.Text = value;
			}
		}
		
		public string EditMenuText
		{
			get
			{
				return editMenu.Text;
			}
			set
			{
				editMenu.Text = value;
			}
		}
		
		public string DeleteMenuText
		{
			get
			{
				return deleteMenu.Text;
			}
			set
			{
				deleteMenu.Text = value;
			}
		}

		protected bool IsContextMenuItemShown(MenuItem menuItem)
		{
			return this.ContextMenu.MenuItems.Contains(menuItem);
		}
		
		/// <summary>
		/// Showing an item that is already there does nothing; showing a hidden item appends it, so
		/// the menu's order can change.
		/// </summary>
		protected void SetContextMenuItem(MenuItem menuItem, bool show)
		{
			if(show)
			{
				if(!IsContextMenuItemShown(menuItem))
				{
					this.ContextMenu.MenuItems.Add(menuItem);
				}
			}
			else
			{
				// By position: Mono's Remove goes by the index the item had when added, which
				// is stale once an earlier item is gone, and throws for an item not in the menu.
				int index = this.ContextMenu.MenuItems.IndexOf(menuItem);
				if(index >= 0)
				{
					this.ContextMenu.MenuItems.RemoveAt(index);
				}
			}
		}
		
		public bool ShowAddMenu
		{
			get
			{
				return IsContextMenuItemShown(addMenu);
			}
			set
			{
				SetContextMenuItem(addMenu,value);
			}
		}
		
		public bool ShowEditMenu
		{
			get
			{
				return IsContextMenuItemShown(editMenu);
			}
			set
			{
				SetContextMenuItem(editMenu,value);
			}
		}
		
		public bool ShowDeleteMenu
		{
			get
			{
				return IsContextMenuItemShown(deleteMenu);
			}
			set
			{
				SetContextMenuItem(deleteMenu,value);
			}
		}

		public bool AllowDeleteKey
		{
			get
			{
				return m_allowDeleteKey;
			}
			set
			{
				m_allowDeleteKey = value;
			}
		}

		public bool EnableRowDrag
		{
			get
			{
				return enableRowDrag;
			}
			set
			{
				enableRowDrag = value;
			}
		}
		
		/// <summary>
		/// Repaints the whole control, which wipes out a line drawn straight onto the window; the
		/// argument is not used.
		/// </summary>
		private void EraseLine(int row)
		{
			Refresh();
		}
		
		/// <summary>
		/// Draws a two-pixel black line across the full width straight onto the window, outside
		/// painting, so any repaint removes it.
		/// </summary>
		private void DrawLine(int rowCoordinate)
		{
			Graphics g;
			Pen p;
			g = Graphics.FromHwnd(this.Handle);
			
			p = new Pen(Color.Black, 2);
			
			g.DrawLine(p, 0, rowCoordinate, this.Size.Width, rowCoordinate);
			
			p.Dispose();
			g.Dispose();
		}
		
		/// <summary>
		/// The currency manager re-reads the list, and the row cache is dropped because the grid
		/// rebuilds its rows.
		/// </summary>
		private void RefreshDataSource()
		{
			((CurrencyManager)this.BindingContext[DataSource]).Refresh();
			rowProperties = null;
		}

		/// <summary>
		/// The insert index applies to the list after the removal; for example, moving 0 to 2 in A
		/// B C D gives B C D, then B C A D. A negative target, when the pointer was over no row,
		/// does nothing.
		/// </summary>
		private void MoveRowFromTo(int fromRow, int toRow)
		{
			if(toRow < 0) return;
			if(DataSource is IList)
			{
				IList dataList = (IList)DataSource;
				object item = dataList[fromRow];
				dataList.RemoveAt(fromRow);
				dataList.Insert(toRow, item);
				RefreshDataSource();
				OnRowMoved(item, fromRow, toRow);
			}
		}

		public bool SingleClickBooleanColumns
		{
			get
			{
				return m_singleClickBooleanColumns;
			}
			set
			{
				m_singleClickBooleanColumns = value;
			}
		}

		/// <summary>
		/// When single-click mode is on, a mouse up on a checkbox cell flips its value and reports
		/// the new value. Disabled checkbox columns are skipped; a plain DataGridBoolColumn always
		/// flips.
		/// </summary>
		void ValidatedDataGrid_MouseUp(object sender, MouseEventArgs e)
		{
			if(m_singleClickBooleanColumns)
			{
				HitTestInfo hitTestInfo = this.HitTest(e.X, e.Y);
				try
				{
					if(hitTestInfo.Type == HitTestType.Cell)
					{
						DataGridColumnStyle columnStyle = this.TableStyles[0].GridColumnStyles[hitTestInfo.Column];
						if(columnStyle is DisabledDataGridBoolColumn)
						{
							if(!((DisabledDataGridBoolColumn)columnStyle).Disabled)
							{
								// A cell value that is not a bool makes the cast throw, and the
								// dialog below shows it.
								this[hitTestInfo.Row, hitTestInfo.Column] = !((bool)this[hitTestInfo.Row, hitTestInfo.Column]);
								OnSelectedItemChecked(hitTestInfo.Column,
									(bool)this[hitTestInfo.Row, hitTestInfo.Column]);
							}
						}
						else if(columnStyle is DataGridNullableBooleanColumn)
						{
							if(!((DataGridNullableBooleanColumn)columnStyle).Disabled)
							{
								this[hitTestInfo.Row, hitTestInfo.Column] = !((bool)this[hitTestInfo.Row, hitTestInfo.Column]);
								OnSelectedItemChecked(hitTestInfo.Column,
									(bool)this[hitTestInfo.Row, hitTestInfo.Column]);
							}
						}
						else if(columnStyle is DataGridBoolColumn)
						{
							this[hitTestInfo.Row, hitTestInfo.Column] = !((bool)this[hitTestInfo.Row, hitTestInfo.Column]);
							OnSelectedItemChecked(hitTestInfo.Column,
								(bool)this[hitTestInfo.Row, hitTestInfo.Column]);
						}
					}				
				}
				catch(Exception exception)
				{
					ExceptionDialogBox.ShowExceptionDialog(exception,
						"Error Clicking ValidatedDataGrid Checkbox");
				}
			}
		}

		/// <summary>
		/// Gets the base grid's rows through its non-public DataGridRows getter and keeps only the
		/// objects whose type name ends in DataGridRelationshipRow. The list stays cached until a
		/// refresh, a deletion or an accepted new row clears it.
		/// </summary>
		private ArrayList GetRowProperties()
		{
			if(rowProperties == null)
			{
				MethodInfo methodInfo = typeof(DataGrid).GetMethod("get_DataGridRows",
					BindingFlags.NonPublic|BindingFlags.Public|BindingFlags.Instance|
					BindingFlags.Static|BindingFlags.FlattenHierarchy|BindingFlags.IgnoreCase);

				Array rows = (Array)methodInfo.Invoke(this, null);

				rowProperties = new ArrayList();		
			
				foreach(object rowObject in rows)
				{
					// Only rows of that type are kept, so an index into this list counts those
					// rows only.
					if(rowObject.ToString().EndsWith("DataGridRelationshipRow"))
					{
						rowProperties.Add(rowObject);
					}
				}
			}
			return rowProperties;
		}

		/// <summary>
		/// Reads the row's Height property by reflection; an index past the cached rows gives -1.
		/// </summary>
		public int GetRowHeight(int rowIndex)
		{
			ArrayList rows = GetRowProperties();
			if(rowIndex < rows.Count)
			{
				PropertyInfo propertyInfo = rows[rowIndex].GetType().GetProperty("Height");
				return (int)propertyInfo.GetValue(rows[rowIndex], null);
			}
			else
			{
				return -1;
			}
		}

		public void SetRowHeight(int rowIndex, int height)
		{
			ArrayList rows = GetRowProperties();
			if(rowIndex < rows.Count)
			{
				PropertyInfo propertyInfo = rows[rowIndex].GetType().GetProperty("Height");
				propertyInfo.SetValue(rows[rowIndex], height, null);
			}
		}

		/// <summary>
		/// The exact type must match, so a column derived from DataGridMultiLineTextBoxColumn is
		/// not locked.
		/// </summary>
		private void LockMultlineRowHeight(int rowIndex)
		{
			foreach(DataGridColumnStyle style in this.TableStyles[0].GridColumnStyles)
			{
				// Only columns of exactly this type have their row height locked.
				if(style.GetType() == typeof(DataGridMultiLineTextBoxColumn))
				{
					((DataGridMultiLineTextBoxColumn)style).LockRowHeight(rowIndex);
				}
			}
		}

		/// <summary>
		/// Method: DistributeRemainingWidth
		/// This divides up any unoccupied width for the entire grid as evenly as possible between the columns in the given dataset.
		/// </summary>
		/// <param name="tableName">string - the name of the table on which to adjust the column widths</param>
		/// <returns>bool -  indicating whether the method executed or not</returns>
		public bool DistributeRemainingWidth(string tableName)
		{
			if(this.TableStyles[tableName] == null) return false;
			int columnCount = this.TableStyles[tableName].GridColumnStyles.Count;
			int extraWidth = this.GetExtraWidth(tableName); 
			if(extraWidth <= 0) return false;
			
			// Example: 10 spare pixels over 3 columns gives a share of 4; the columns get 4, 4 and
			// then the rest, 2. The last step always fills the rest, so the shares add up to
			// exactly the spare width.
			int distributeWidth = (int)Math.Ceiling((double)extraWidth / (double)columnCount);
			int totalWidth = 0;

			foreach(DataGridColumnStyle style in this.TableStyles[tableName].GridColumnStyles)
			{
				int width;
				if((totalWidth + distributeWidth) < extraWidth)
				{
					width = distributeWidth;
				}
				else
				{
					width = extraWidth - totalWidth;
				}
				style.Width += width;
				totalWidth += width;
			}
			return true;
		}
		/// <summary>
		/// Method: AddRemainingWidthToColumn
		/// This method adds and unoccupied with for the entire grid to the width of the given column in the given dataset.
		/// </summary>
		/// <param name="tableName">string - the name of the table on which the column is located</param>
		public bool AddRemainingWidthToColumn(string tableName, string columnName)
		{
			if(this.TableStyles[tableName] == null) return false;
			int extraWidth = this.GetExtraWidth(tableName); 
			if(extraWidth <= 0) return false;
			this.TableStyles[tableName].GridColumnStyles[columnName].Width += extraWidth;
			return true;
		}

		/// <summary>
		/// Spare width is the client width minus the row headers, every column's width, 4 pixels
		/// and, when shown, the vertical scroll bar.
		/// </summary>
		private int GetExtraWidth(string tableName)
		{
			int usedWidth = 0;
			foreach(DataGridColumnStyle style in this.TableStyles[tableName].GridColumnStyles)
			{
				usedWidth += style.Width;
			}
			// Example: client 500, row headers 35 and columns 300 give 161; with a scroll bar 17
			// wide that becomes 144. A result of zero or less makes the callers do nothing.
			int extraWidth = (this.ClientSize.Width - this.RowHeaderWidth - usedWidth - 4);
			if(this.VertScrollBar.Visible)
			{
				extraWidth -= System.Windows.Forms.SystemInformation.VerticalScrollBarWidth;
			}
			return extraWidth;
		}
		
		public Color DisabledColor
		{
			get
			{
				return disabledColor;
			}
			set
			{
				disabledColor = value;
			}
		}
		
		public Color DisabledSelectedColor
		{
			get
			{
				return disabledSelectedColor;
			}
			set
			{
				disabledSelectedColor = value;
			}
		}
		
		/// <summary>
		/// Returns Color.Empty when no handler is attached or the handler throws; handlers get the
		/// row's original object.
		/// </summary>
		public Color FireGetCellBackgroundColor(int rowNum, string columnName, bool disabled)
		{
			try
			{
				if(GetCellBackgroundColor != null)
				{
					return GetCellBackgroundColor(rowNum, columnName, GetOriginalRowObject(rowNum), disabled);
				}
				return Color.Empty;
			}
			catch(Exception ex)
			{
				// The error dialog appears only for the first failure during this grid's life;
				// later failures just return Color.Empty.
				if(!showedGetBackgroundColorError)
				{
					ExceptionDialogBox.ShowExceptionDialog(ex, "Error Getting Cell Background Color");
					showedGetBackgroundColorError = true;
				}
				return Color.Empty;
			}
		}

		bool showedGetBackgroundColorError = false;
		
		/// <summary>
		/// Each change to TableStyles rebuilds the first style's columns with the selection
		/// checkbox column in front.
		/// </summary>
		private void TableStyles_CollectionChanged(object sender, CollectionChangeEventArgs e)
		{
			if(this.TableStyles.Count > 0 && selectionMode)
			{
				DataGridColumnStyle[] styles = GetSelectableColumnStyles(this.TableStyles[0]);
				this.TableStyles[0].GridColumnStyles.Clear();
				this.TableStyles[0].GridColumnStyles.AddRange(styles);
			}
		}

		/// <summary>
		/// Returns the original objects whose rows are selected, in list order; outside selection
		/// mode the collection is empty.
		/// </summary>
		public ICollection SelectedItems
		{
			get
			{
				ArrayList selectedObjects = new ArrayList();
				if(this.DataSource is TypedListPropertyDecorator)
				{
					foreach(ObjectPropertyDecorator decorator in (TypedListPropertyDecorator)this.DataSource)
					{
						if(decorator.IsSelected)
						{
							selectedObjects.Add(decorator.OriginalObject);
						}
					}
				}
				return selectedObjects;
			}
			// Marks the rows whose original object is in the given collection; rows not in it keep
			// their current state.
			set
			{
				if(this.DataSource is TypedListPropertyDecorator)
				{
					ArrayList selectedObjects = new ArrayList(value);
					foreach(ObjectPropertyDecorator decorator in (TypedListPropertyDecorator)this.DataSource)
					{
						if(selectedObjects.Contains(decorator.OriginalObject))
						{
							DataGridHelper.SetFieldValue(decorator,
								ObjectPropertyDecorator.SELECTED_PROPERTY_NAME, true);
						}
					}
				}
			}
		}
		
		DisabledDataGridBoolColumn selectedColumn;
		
		/// <summary>
		/// Turning the mode on attaches the listener once, and it acts only on later TableStyles
		/// changes. The DataSource wrapping likewise applies only to sources assigned afterwards.
		/// </summary>
		public bool SelectionMode
		{
			get
			{
				return selectionMode;
			}
			set
			{
				this.selectionMode = value;
				if(value)
				{
					if(tableStyleChangeListener == null)
					{
						tableStyleChangeListener =
							new CollectionChangeEventHandler(TableStyles_CollectionChanged);
						TableStyles.CollectionChanged +=
							tableStyleChangeListener;
					}
				}
				else
				{
					// Turning the mode off detaches the listener but does not unwrap the source or
					// remove the checkbox column.
					if(tableStyleChangeListener != null)
					{
						TableStyles.CollectionChanged -=
							tableStyleChangeListener;
						tableStyleChangeListener = null;
					}
				}
			}
		}

		/// <summary>
		/// Reports only the checkbox column in selection mode. The row reported is the current
		/// cell's row, and the old state is given as the opposite of the new one.
		/// </summary>
		protected virtual void OnSelectedItemChecked(int columnIndex, bool newValue)
		{
			if(SelectedItemChecked != null && selectionMode && columnIndex == 0)
			{
				ItemCheckEventArgs e = new ItemCheckEventArgs(this.CurrentCell.RowNumber,
					(newValue ? CheckState.Checked : CheckState.Unchecked), 
					(newValue ? CheckState.Unchecked : CheckState.Checked));
				object dataObject = GetOriginalRowObject(this.CurrentCell.RowNumber);
				SelectedItemChecked(dataObject, e);
			}
		}
		
		/// <summary>
		/// Also updates the checkbox column when it already exists.
		/// </summary>
		public bool IsSelectedItemHighlighted
		{
			get
			{
				return selectedItemHighlighted;
			}
			set
			{
				selectedItemHighlighted = value;
				if(selectedColumn != null)
				{
					selectedColumn.IsSelectedItemHighlighted = selectedItemHighlighted;
				}
			}
		}

		public bool ShowEditOnDoubleClick
		{
			get
			{
				return showEditOnDoubleClick;
			}
			set
			{
				showEditOnDoubleClick = value;
			}
		}

		/// <summary>
		/// Draws the header and then as many rows as fit on the page; true means rows remain for
		/// another page.
		/// </summary>
		public bool DrawDataGrid(Graphics g, ref int rowCount, int pageWidth, int pageHeight,
			int topMargin, int bottomMargin, int pageNumber)
		{
			this.DrawHeader(g, rowCount, pageWidth, topMargin);
			bool isMoreRows = DrawRows(g, ref rowCount, pageWidth, pageHeight, topMargin, bottomMargin, 
				pageNumber);
			return isMoreRows;
		}

		/// <summary>
		/// Call this once per page in order, starting at 1, and use the result as the page's
		/// has-more-pages flag. Page sizes and margins come from the document's default page
		/// settings.
		/// </summary>
		public bool PrintDataGrid(PrintDocument printDocument, Graphics g, int pageNumber)
		{
			int pageWidth = printDocument.DefaultPageSettings.PaperSize.Width;
			int pageHeight = printDocument.DefaultPageSettings.PaperSize.Height;
			int topMargin = printDocument.DefaultPageSettings.Margins.Top;
			int bottomMargin = printDocument.DefaultPageSettings.Margins.Bottom;
			// Page 1 starts a new print run from the first row; later pages carry on where the
			// last one stopped.
			if(pageNumber == 1)
			{
				lastPrintedRowCount = 0;
			}
			return DrawDataGrid(g, ref lastPrintedRowCount, pageWidth, pageHeight, topMargin, bottomMargin, 
				pageNumber);
		}

		/// <summary>
		/// Header cells are laid out left to right by column width; a cell whose right edge would
		/// pass the page width is not drawn, but x still moves on. A line under the header is drawn
		/// unless grid lines are off.
		/// </summary>
		private void DrawHeader(Graphics g, int rowCount, int pageWidth, int topMargin)
		{
			SolidBrush headerForeBrush = new SolidBrush(HeaderForeColor);
			SolidBrush headerBackgroundBrush = new SolidBrush(HeaderBackColor);
			Pen erasePen = new Pen(HeaderBackColor, 1);
			Pen gridLinePen = new Pen(GridLineColor, 1);
			StringFormat format = new StringFormat();
			format.Trimming = StringTrimming.EllipsisCharacter;
			format.FormatFlags = StringFormatFlags.NoWrap | StringFormatFlags.LineLimit;

			int columnCount = this.TableStyles[0].GridColumnStyles.Count;
			int cellWidth = pageWidth / columnCount;
			int origRowCount = rowCount;
			float cellX = this.Location.X;
			RectangleF eraseRect = new RectangleF(0,0,0,0);
			RectangleF headerRect = new RectangleF(0,0,0,0);
			headerRect.X=this.Location.X;
			// origRowCount equals rowCount here, so the header sits at topMargin below the grid's
			// Location.Y.
			headerRect.Y = this.Location.Y + topMargin + (rowCount - origRowCount) * (this.Font.SizeInPoints + 10);
			headerRect.Height = this.Font.SizeInPoints + 10;
			headerRect.Width = pageWidth;
			g.FillRectangle(headerBackgroundBrush, headerRect);

			for(int i=0; i<columnCount; i++)
			{
				string headerText = this.TableStyles[0].GridColumnStyles[i].HeaderText;
				cellWidth = this.TableStyles[0].GridColumnStyles[i].Width;
				RectangleF tempRect = new RectangleF(cellX,this.Location.Y + topMargin + (rowCount - origRowCount) * (this.Font.SizeInPoints + PRINTING_VERTICAL_CELL_LEEWAY),
					cellWidth,HeaderFont.SizeInPoints + PRINTING_VERTICAL_CELL_LEEWAY);
				eraseRect = tempRect;
				// Skipped cells still advance x, so later columns keep their positions.
				if(cellX + cellWidth <= pageWidth)
				{
					g.DrawString(headerText, HeaderFont, headerForeBrush, tempRect, format);
				}
				cellX += cellWidth;
			}
			if(GridLineStyle != System.Windows.Forms.DataGridLineStyle.None) g.DrawLine(gridLinePen, this.Location.X, eraseRect.Bottom,
				pageWidth, eraseRect.Bottom);
		}
	
		/// <summary>
		/// Draws rows from rowCount onward, each one row height below the last, and updates
		/// rowCount as it goes. It returns true at a page break. Any error is shown in a message
		/// box and printing ends with false.
		/// </summary>
		private bool DrawRows(Graphics g, ref int rowCount, int pageWidth, int pageHeight, int topMargin, int bottomMargin, int pageNumber)
		{
			int columnCount, cellWidth;
			int bottom = topMargin;
			ArrayList lines = new ArrayList();

			try
			{
				SolidBrush foreBrush = new SolidBrush(this.ForeColor);
				SolidBrush backgroundBrush = new SolidBrush(this.BackColor);
				SolidBrush alternatingBackgroundBrush = new SolidBrush(this.AlternatingBackColor);
				Pen TheLinePen = new Pen(GridLineColor, 1);
				StringFormat format = new StringFormat();
				format.Trimming = StringTrimming.EllipsisCharacter;
				format.FormatFlags = StringFormatFlags.NoWrap | StringFormatFlags.LineLimit;

				columnCount = this.TableStyles[0].GridColumnStyles.Count;
				cellWidth = pageWidth / columnCount;
				int origRowCount = rowCount;
				RectangleF eraseRect = new RectangleF(0,0,0,0);
				// The bound list is read as an IList directly, so printing follows the list's
				// order rather than the screen's.
				for(int i=origRowCount; i<((IList)this.DataSource).Count; i++)
				{
					object dataItem = ((IList)DataSource)[i];
					int cellX = this.Location.X;
					eraseRect.X=this.Location.X;
					// The +1 leaves the first row height for the header, so row k on a page is
					// drawn k+1 rows below the top margin.
					eraseRect.Y = this.Location.Y + topMargin + (rowCount - origRowCount+1) * (this.Font.SizeInPoints + PRINTING_VERTICAL_CELL_LEEWAY);
					eraseRect.Height = this.Font.SizeInPoints + PRINTING_VERTICAL_CELL_LEEWAY;
					eraseRect.Width = pageWidth;
					// Each row's bottom edge is kept for the horizontal grid lines drawn after the
					// page's rows.
					lines.Add(eraseRect.Bottom);
					// Backgrounds alternate by list index, so the pattern carries over from page
					// to page.
					if(i % 2 == 0)
					{
						g.FillRectangle(backgroundBrush, eraseRect);
					}
					else
					{
						g.FillRectangle(alternatingBackgroundBrush, eraseRect);
					}
					foreach(DataGridColumnStyle style in this.TableStyles[0].GridColumnStyles)
					{
						cellWidth = style.Width;
						RectangleF tempRect = new RectangleF(cellX,
							this.Location.Y + topMargin + (rowCount - origRowCount + 1) * (this.Font.SizeInPoints + PRINTING_VERTICAL_CELL_LEEWAY),
							cellWidth,this.Font.SizeInPoints + PRINTING_VERTICAL_CELL_LEEWAY);
						if(cellX + cellWidth <= pageWidth)
						{
							g.DrawString(DataGridHelper.GetFieldStringValue(dataItem, style.MappingName), this.Font,
								foreBrush, tempRect, format);
							bottom = (int)tempRect.Bottom;
						}
						cellX += cellWidth;
					}
					rowCount++;
					// The test counts rows over all pages. Example: rows 18 high and 800 usable
					// per page break page 1 after 45 rows (810 > 800) and page 2 at a total of 89
					// rows, which is 44 more.
					if(rowCount * (this.Font.SizeInPoints + PRINTING_VERTICAL_CELL_LEEWAY) > 
						(pageHeight - (bottomMargin+topMargin)) * pageNumber)
					{
						DrawHorizontalLines(g, lines, pageWidth);
						DrawVerticalGridLines(g, TheLinePen, bottom, topMargin, columnCount);
						return true;
					}
				}
				DrawHorizontalLines(g, lines, pageWidth);
				DrawVerticalGridLines(g, TheLinePen, bottom, topMargin, columnCount);
			}
			catch(Exception ex)
			{
				MessageBox.Show(ex.Message.ToString());
				return false;
			}
			return false;
		}

		/// <summary>
		/// Draws a line under each printed row, unless grid lines are off.
		/// </summary>
		private void DrawHorizontalLines(Graphics g, ArrayList lines, int pageWidth)
		{
			Pen TheLinePen = new Pen(GridLineColor, 1);
			if(GridLineStyle == DataGridLineStyle.None) return;
			for(int i=0; i<lines.Count; i++)
			{
				g.DrawLine(TheLinePen, this.Location.X, (float)lines[i], pageWidth, (float)lines[i]);
			}
		}
		
		/// <summary>
		/// Draws a line at each column's right edge, from the top margin down to the bottom of the
		/// last cell drawn.
		/// </summary>
		private void DrawVerticalGridLines(Graphics g, Pen TheLinePen, int bottom, int topMargin, int columnCt)
		{
			int cellX;
			if(GridLineStyle == DataGridLineStyle.None) return;
			cellX = this.Location.X;
			for(int i=0; i<columnCt; i++)
			{
				cellX += this.TableStyles[0].GridColumnStyles[i].Width;
				g.DrawLine(TheLinePen, cellX, this.Location.Y + topMargin, cellX, bottom);
			}
		}
	}
}
