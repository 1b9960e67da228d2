using System;

namespace Infragistics.UltraChart.Shared.Exceptions
{
	/// <summary>
	/// A file path given for saving the chart cannot be used.
	/// </summary>
	public class PathInvalidException : Exception
	{
		public PathInvalidException(string message) : base(message) { }
	}
}
