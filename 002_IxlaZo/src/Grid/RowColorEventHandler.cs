/*
 * Delegate that returns the background Color for one grid cell.
 */
using System;
using System.Drawing;

namespace IxlaZo.Grid
{
	public delegate Color GetCellBackgroundColor (int row,string columnMappingName, object rowItem, Boolean disabled);
}
