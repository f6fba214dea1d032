/*
 * Delegate signatures for grid row events. The changing, deleting, add and edit handlers take
 * CancelEventArgs, so a handler can set Cancel to stop the action.
 */
using System;
using System.ComponentModel;

namespace IxlaZo.Grid
{

	public delegate void RowChangingEventHandler(object rowItem, int rowNum, Boolean newRow, CancelEventArgs e);	
	public delegate void RowDeletingEventHandler(object rowItem, int rowNum, Boolean newRow, CancelEventArgs e);	
	/// <summary>
	/// Unlike the other row delegates, it returns an object.
	/// </summary>
	public delegate object AddItemEventHandler (CancelEventArgs e);		
	public delegate void EditItemEventHandler(object rowItem, int rowNum, CancelEventArgs e);
	public delegate void RowMovedEventHandler (object rowItem, int oldRowNum, int newRowNum);
	public delegate void RowClickEventHandler (object rowSource, object sender, EventArgs e);

}
