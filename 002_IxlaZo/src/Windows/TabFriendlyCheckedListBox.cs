using System;
using System.Windows.Forms;

namespace IxlaZo.Windows
{
	/// <summary>
	/// This class inherits from the CheckedListBox and makes it tab-control friendly by overriding the CheckedItems property and maintaining state of checked items.
	/// </summary>
	public class TabFriendlyCheckedListBox : CheckedListBox
	{
		/// <summary>
		/// Saved check state per item, indexed like Items. It is rebuilt when the data source
		/// changes, updated on every check and replayed when the control is shown.
		/// </summary>
		private CheckState[] isItemChecked;
		private bool restoringState = false;

		public TabFriendlyCheckedListBox() : base()
		{
		}
		
		protected override void OnDataSourceChanged(EventArgs e)
		{
			base.OnDataSourceChanged (e);

			int listCount = this.Items.Count;
			// A new data source starts a fresh snapshot, so ticks from the previous list are
			// dropped.
			isItemChecked = new CheckState[listCount];
			for(int x=0;x<listCount;x++) {
				isItemChecked[x] = this.GetItemCheckState(x);
			}
		}

		protected override void OnItemCheck(ItemCheckEventArgs e)
		{
			// While the saved states are being replayed, ItemCheck subscribers are not notified,
			// so a restore does not look like a user change.
			if(!restoringState) {
				base.OnItemCheck (e);
			}

			// Items beyond the snapshot length, such as items added after the last data source
			// change, are not tracked.
			if(this.isItemChecked != null && e.Index < this.isItemChecked.Length) {
				this.isItemChecked[e.Index] = e.NewValue;
			}
		}

		protected override void OnVisibleChanged(EventArgs e)
		{
			base.OnVisibleChanged (e);
			if(this.Visible && this.isItemChecked != null) {
				this.RestoreState();
			}
		}

		private void RestoreState()
		{
			if(isItemChecked == null) {
				return;
			}
			restoringState = true;
			try {
				for(int x=0;x<this.Items.Count && x<isItemChecked.Length;x++) {
					this.SetItemCheckState(x, isItemChecked[x]);
				}
			}
			finally {
				restoringState = false;
			}
		}

		public new CheckedListBox.CheckedItemCollection CheckedItems
		{
			get {
				// Reapplies the saved ticks before reading, so the result matches the snapshot
				// even if the control has not been shown yet.
				RestoreState();
				return base.CheckedItems;
			}
		}
				
		/// <summary>
		/// Sets the Check state for all items in this CheckListBox object.
		/// </summary>
		/// <param name="checkState">The values for the state of the item's CheckBox.</param>
		public void SetAllItemsCheckedState(CheckState checkState)
		{
			if(this.Items != null) {
				for(int i=0;i<this.Items.Count;i++) {
					this.SetItemCheckState(i, checkState);
				}
			}		
		}
	}
}
