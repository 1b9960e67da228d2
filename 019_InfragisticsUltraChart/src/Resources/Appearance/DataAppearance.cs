/*
 * Holds how chart data is bound and filtered: the data source and member, which column gives row
 * labels, excluded columns, custom row and column labels, row/column swapping and zero alignment.
 * Setters mark the object dirty with SetDirty(true) and call UpdateAll. InitializeAppearance
 * pushes these settings into an IChartData object and also moves the ColumnChanged and RowChanged
 * handlers to whichever DataTable backs the current source. Those handlers call DataBind, so edits
 * to the bound table re-dirty the appearance and set the DataBind flag. Setting DataSource or
 * DataMember to null clears that flag.
 */
using System.ComponentModel;
using System.Web.UI;
using System.ComponentModel.Design.Serialization;
using System.ComponentModel.Design;
using System.Drawing.Design;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Windows.Forms;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Core;
using Infragistics.UltraChart.Core.Styles;
using Infragistics.UltraChart.Core.Layers;
using Infragistics.Shared;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;


using Infragistics.UltraChart.Data;
using Infragistics.Shared.Serialization;
using System.Data;

namespace Infragistics.UltraChart.Resources.Appearance
{
	public class DataAppearance : ChartAppearance
	{
		#region Fields

		object dataSource = null;
		/// <summary>
		/// The table whose events are currently hooked; InitializeAppearance compares it with the
		/// table behind dataSource to decide whether to move the handlers.
		/// </summary>
		DataTable dataTable = null;
		/// <summary>
		/// Created once in the component constructor and reused, so the same delegate instances can
		/// later be removed with -=. The parameterless constructor leaves them null.
		/// </summary>
		DataColumnChangeEventHandler columnChangeEvent = null;
		DataRowChangeEventHandler rowChangeEvent = null;
		/// <summary>
		/// Holds boxed column indexes; a column counts as excluded while at least one copy of its
		/// index is present.
		/// </summary>
		ArrayList excludedColumns = new ArrayList();
		bool useRowLabelsColumn = false;
		/// <summary>
		/// -1 means no row labels column, and InitializeAppearance then skips both row label
		/// settings.
		/// </summary>
		int rowLabelsColumn = -1;
		bool swapRowsAndColumns = false;
		string[] rowLabels = null;
		string[] columnLabels = null;
		bool zeroAlign = true;			
		string dataMember = string.Empty;
		/// <summary>
		/// Set by DataBind, and cleared when DataSource or DataMember is assigned null.
		/// </summary>
		bool dataBindCalled = false;

		#endregion

		#region Constructors
  
		public DataAppearance()
		{
		}

		public DataAppearance(IChartComponent component) : base(component)
		{
			this.columnChangeEvent = new DataColumnChangeEventHandler(this.OnDataTableColumnChanged);
			this.rowChangeEvent = new DataRowChangeEventHandler(this.OnDataTableRowChanged);
		}

		#endregion

		#region Methods

        #region SerializationHelper

        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
		public bool GetDataBindCalled() 
		{
			return this.dataBindCalled;
		}
		[EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
		public void SetDataBindCalled(bool flag) 
		{
			this.dataBindCalled = flag;
		}

        [EditorBrowsable(EditorBrowsableState.Never)]
        public bool ShouldSerialize()
		{
			// Excluded columns and the row and column label arrays are not part of this test, only
			// the six property tests listed.
			return ShouldSerializeDataSource() || ShouldSerializeDataMember() || ShouldSerializeRowLabelsColumn() || ShouldSerializeSwapRowsAndColumns() || 
				ShouldSerializeUseRowLabelsColumn() || ShouldSerializeZeroAligned();
		}

        #endregion SerializationHelper

		public override string ToString()
		{
			// With a source set, the source's own ToString text is shown.
			if (this.dataSource == null)
				return SR.GetString("SR_18");
			else
				return this.dataSource.ToString();
		}
       
		#endregion

		#region Properties
            
		[LocalizedDescription("SR_71")
		,LocalizedCategory("SR_32")
		,NotifyParentProperty(true)
		,TypeConverter("System.Windows.Forms.Design.DataSourceConverter")
		]
		public object DataSource
		{
			set
			{
                // Only null clears the DataBind flag; assigning a different non-null source keeps
                // the flag as it was.
                if (value == null)
                { this.SetDataBindCalled(false); }

				this.dataSource = value;


                this.SetDirty(true);

				this.UpdateAll(false, true);
			}

			get
			{
				return this.dataSource;
			}
		}
		protected bool ShouldSerializeDataSource() { return this.dataSource != null; }
		public void ResetDataSource() { this.DataSource = null; }
       
		[LocalizedDescription("SR_72")
		,LocalizedCategory("SR_32")
		,NotifyParentProperty(true)
		]
		public bool UseRowLabelsColumn
		{
			set
			{
				this.useRowLabelsColumn = value;
				this.SetDirty(true);
                
                this.UpdateAll(false, true);
			}

			get
			{
				return this.useRowLabelsColumn;
			}
		}
		protected bool ShouldSerializeUseRowLabelsColumn() { return this.UseRowLabelsColumn != DefaultConstants.DefaultDataUseRowLabels; }
		public void ResetUseRowLabelsColumn() { this.UseRowLabelsColumn = DefaultConstants.DefaultDataUseRowLabels; }
               
		[LocalizedDescription("SR_73")
		,LocalizedCategory("SR_32")
		,NotifyParentProperty(true)
		]
		public int RowLabelsColumn
		{
			set
			{
				this.rowLabelsColumn = value;
				this.SetDirty(true);
                
                this.UpdateAll(false, true);
			}

			get
			{
				return this.rowLabelsColumn;
			}
		}
		protected bool ShouldSerializeRowLabelsColumn() { return this.RowLabelsColumn != DefaultConstants.DefaultDataRowLabelsColumn; }
		public void ResetRowLabelsColumn() { this.RowLabelsColumn = DefaultConstants.DefaultDataRowLabelsColumn; }
       
		public void SetRowLabels(string[] labelStrings)
		{
			this.rowLabels = labelStrings;
			this.SetDirty(true);
            
            this.UpdateAll(false, true);
		}
		public string[] GetRowLabels()
		{
			return this.rowLabels;
		}
       
		public void SetColumnLabels(string[] labelStrings)
		{
			this.columnLabels = labelStrings;
			this.SetDirty(true);
            
            this.UpdateAll(false, true);
		}
		public string[] GetColumnLabels()
		{
			return this.columnLabels;
		}

		public void IncludeColumn(int columnNum, bool include)
		{
			// Excluding is an unconditional Add, so excluding column 3 twice stores 3 twice.
			// ArrayList.Remove drops one occurrence per call, so column 3 stays excluded until it
			// has been included twice.
			if (include == false)
				this.excludedColumns.Add(columnNum);
			else
			{
				if (this.excludedColumns.Contains(columnNum))
					this.excludedColumns.Remove(columnNum);
			}
			this.SetDirty(true);
            
            this.UpdateAll(false, true);
		}

		public bool IsColumnExcluded(int columnNum)
		{
			return this.excludedColumns.Contains(columnNum);
		}

		/// <summary>
		/// Clears swapping, exclusions and both label arrays, but keeps the data source, member,
		/// row labels column and zero alignment. It is the only method here that passes true as the
		/// first argument of UpdateAll.
		/// </summary>
		public void ResetDataFilter()
		{
			// Writes the field directly, so the SwapRowsAndColumns setter and its own UpdateAll do
			// not run; the single UpdateAll below covers all these changes.
			this.swapRowsAndColumns = DefaultConstants.DefaultDataSwapRowsAndColumns;
			this.excludedColumns.Clear();

			this.rowLabels = null;
			this.columnLabels = null;
		    this.SetDirty(true);
            
            this.UpdateAll(true, true);
        }
       
		[LocalizedDescription("SR_74")
		,LocalizedCategory("SR_32")
		,NotifyParentProperty(true)
		]
		public bool SwapRowsAndColumns
		{
			set
			{
				this.swapRowsAndColumns = value;
				this.SetDirty(true);
                
                this.UpdateAll(false, true);
			}

			get
			{
				return this.swapRowsAndColumns;
			}
		}
		protected bool ShouldSerializeSwapRowsAndColumns() { return this.SwapRowsAndColumns != DefaultConstants.DefaultDataSwapRowsAndColumns;}
                       
		[LocalizedDescription("SR_75")
		,NotifyParentProperty(true)
		]
		public bool ZeroAligned
		{
			set
			{
				this.zeroAlign = value;
				this.SetDirty(true);
                
                this.UpdateAll(false, true);
			}

			get
			{
				return this.zeroAlign;
			}
		}
		/// <summary>
		/// The default is true, matching the zeroAlign initializer, so only false is written.
		/// </summary>
		protected bool ShouldSerializeZeroAligned() { return this.ZeroAligned != true; }
        
		public void ResetDemoData()
		{
			// Hands the data reset to the component, then marks this appearance dirty.
			this.component.ResetDemoData();
			this.SetDirty(true);
            
            this.UpdateAll(false, true);
		}

		/// <summary>
		/// SetDataBindCalled comes after UpdateAll, so the flag is raised only once the update call
		/// has returned.
		/// </summary>
		public void DataBind()
		{
			this.SetDirty(true);
            this.UpdateAll(false, true);

			this.SetDataBindCalled(true);
		}

		public void InitializeAppearance(IChartData data)
		{
			// A null data object leaves everything unchanged, including the table event hooks.
			if (data == null)
				return;

			// Example: rowLabelsColumn 2 with a 3-column data set applies both settings. With only
			// 2 columns, index 2 is out of range, so neither UseRowLabels nor the column index is
			// applied.
			if (this.rowLabelsColumn != -1 && this.rowLabelsColumn < data.GetColumnCount())
			{
				data.SetUseRowLabels(this.useRowLabelsColumn);
				data.SetRowLabelsColumn(this.rowLabelsColumn);
			}
    
            // Data that is not a filter stops here, so exclusions, labels and the table event
            // hooks are updated only for IChartDataFilter data.
            if (!(data is IChartDataFilter))
				return;

            IChartDataFilter chartData = (IChartDataFilter)data;
			
			int i;
			// Exclusions are replayed by index on every call; the indexes are stored as boxed ints
			// and unboxed here.
			for (i=0; i < this.excludedColumns.Count; i++)
				chartData.IncludeColumn((int)this.excludedColumns[i], false);
            
            // Custom labels need the concrete ChartDataFilter, and a null array leaves that
            // filter's labels untouched.
            if (data is ChartDataFilter)
			{
                ChartDataFilter actualFilter = data as ChartDataFilter;
				if ( this.rowLabels != null)
				{
					actualFilter.SetRowLabels(this.rowLabels);
				}

				if ( this.columnLabels != null)
				{
					actualFilter.SetColumnLabels(this.columnLabels);
				}
			}
            
            DataTable ds_dataTable = null;
			// A DataView is followed to its underlying Table, so edits made through the view are
			// caught. Any other source type yields null, and no table is hooked.
			if (this.dataSource is DataTable)
				ds_dataTable = (DataTable)this.dataSource;
			else if (this.dataSource is DataView)
				ds_dataTable = ((DataView)this.dataSource).Table;

			if (this.dataTable != null)
			{
				// When the table is unchanged nothing is re-hooked, which keeps the handlers from
				// being added twice. When the source no longer has a table, the old handlers are
				// removed and none are added.
				if (this.dataTable.Equals(ds_dataTable) == false) // Data Table change ?
				{
					// Remove the callback functions
					this.dataTable.ColumnChanged -= this.columnChangeEvent;
					this.dataTable.RowChanged -= this.rowChangeEvent;

					if (ds_dataTable != null)
					{
						ds_dataTable.ColumnChanged += this.columnChangeEvent;
						ds_dataTable.RowChanged += this.rowChangeEvent;
					}
				}
			}
			else
			{
				if (ds_dataTable != null)
				{
					ds_dataTable.ColumnChanged += this.columnChangeEvent;
					ds_dataTable.RowChanged += this.rowChangeEvent;
				}
			}

			// Stored even when null, so the next call takes the else branch.
			this.dataTable = ds_dataTable;
		}

		/// <summary>
		/// Any column or row change in the hooked table rebinds, which calls UpdateAll and sets the
		/// DataBind flag on each edit.
		/// </summary>
		protected void OnDataTableColumnChanged(object sender, DataColumnChangeEventArgs args)
		{
			this.DataBind();
		}
		protected void OnDataTableRowChanged(object sender, DataRowChangeEventArgs args)
		{
			this.DataBind();
		}


		[LocalizedDescription("SR_76")
		,LocalizedCategory("SR_32")
		,NotifyParentProperty(true)
		,Editor("System.Windows.Forms.Design.DataMemberListEditor, System.Windows.Forms.Design.DLL", typeof(UITypeEditor))
		,TypeConverter("System.Windows.Forms.Design.DataMemberConverter")
		]
		public string DataMember
		{
			set
			{
                // ResetDataMember assigns string.Empty rather than null, so a reset does not clear
                // the DataBind flag.
                if (value == null)
                { this.SetDataBindCalled(false); }

				this.dataMember = value;


                this.SetDirty(true);

				this.UpdateAll(false, true);
			}

			get
			{
				return this.dataMember;
			}
		}

		/// <summary>
		/// Null and empty both count as unset.
		/// </summary>
		protected bool ShouldSerializeDataMember() { return this.dataMember != null && this.dataMember.Length != 0; }
		public void ResetDataMember() { this.DataMember = string.Empty; }

		#endregion
	}
}
