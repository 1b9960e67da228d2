#region

using System;

#endregion

namespace Elvovex.Charts
{
    /// <summary>
    /// Event arguments to pass if a custom drawing occurs for the argument.
    /// </summary>
    public class CustomDrawArgumentLabelEventArgs : EventArgs
    {
        /// <summary>
        /// Clas constructor. Instantiates the label to draw.
        /// </summary>
        public CustomDrawArgumentLabelEventArgs()
        {
            // Pre-created so handlers can edit it in place. Unlike axis labels, this event offers
            // no Cancel.
            Label = new ArgumentLabel();
        }
        /// <summary>
        /// Gets or sets the label to draw.
        /// </summary>
        public ArgumentLabel Label { get; set; }
    }
}
