using System.Collections;

namespace Infragistics.UltraChart.Resources
{
    /// <summary>
    /// Lets user code produce label text from the token values the chart supplies for each label.
    /// </summary>
    public interface IRenderLabel
    {	
        #region ToString(Hashtable context)

        /// <summary>
		/// Returns the string used to display the label. The context hashtable is used
		/// by the control to put name/value pairs like 
		/// { "DATA_VALUE", "25" }, { "ITEM_LABEL", "your item label" }, { "PERCENT_VALUE" , "1.2"} ,
		/// etc. This hashtable is passed to the user's IRenderLabel implementation so that the
		/// user can determine what to do based on the current card tags.
		/// </summary>
		/// <param name="context"></param>
		/// <returns></returns>
        string ToString(Hashtable context);
		
		#endregion ToString(Hashtable context)
    }
}
