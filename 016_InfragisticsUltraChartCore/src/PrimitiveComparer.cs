/*
 * Comparer that returns 0 for every pair, treating all objects as equal.
 */
using System.Collections;

using Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Core {
	public class PrimitiveComparer : IComparer {
		public int Compare(object x, object y) {
			return 0;
		}
	}
}
