using System.Collections;
using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Core {
	/// <summary>
	/// Holds the top-level primitives in insertion order; enumeration, hit testing and row/column
	/// lookup all walk that order.
	/// </summary>
	public class SceneGraph : IEnumerable {
		// primitives are an open-ended list of visual objects that belong as part of this scene graph, and require
		// rendering as a cohesive whole.  they generally come in as children of the chart layer.
		private ArrayList primitiveList;

		public SceneGraph() {
			primitiveList = new ArrayList();
		}

		public void Sort() {
		}

		/// <summary>
		/// The list is never sorted here, so callers must add primitives in the order they should
		/// be searched and drawn.
		/// </summary>
		public virtual void Add(Primitive ob) {
			// normally, the primitives should be added in order, as data comes in.  we
			// don't want to have to sort the list upon each add since this could be
			// slow, and is largely unnecessary if the caller has added them in order.
			primitiveList.Add(ob);
		}

		public IEnumerator GetEnumerator() {

			return primitiveList.GetEnumerator();
		}

		public int Count() {

			return primitiveList.Count;
		}

		public virtual void Clear() {
			primitiveList.Clear();
		}

		public Primitive GetPrimitiveFromRowColumn(int row, int column) {
			return RecursePrimitivesRowColumn(primitiveList, row, column);

		}

		// column-row stuff
		Primitive RecursePrimitivesRowColumn(IList primitives, int row, int column) {

			// Children are searched before their parent, depth first, so the first nested match
			// wins over the container that holds it.
			for (int i=0; i < primitives.Count; i++) {

				if (((Primitive)(primitives[i])).GetPrimitives() != null) {
					Primitive childMatch = RecursePrimitivesRowColumn(((Primitive)(primitives[i])).GetPrimitives(), row, column);
					if (childMatch != null) 
						return childMatch;
				}

				// Only primitives with hitMe set can match; with duplicate row and column pairs
				// the earliest in list order is returned.
				if (((Primitive)(primitives[i])).hitMe && 
					((Primitive)(primitives[i])).row == row &&
					((Primitive)(primitives[i])).column == column)
					return (Primitive)(primitives[i]);
			}
			// Null means no hit-enabled primitive carries this row and column, including when the
			// scene is empty.
			return null;
		}


		// hit testing stuff
		public Primitive GetPrimitiveFromPoint(Point point) {
			return RecursePrimitivesHitTest(primitiveList, point);
		}

		Primitive RecursePrimitivesHitTest(IList primitives, Point point) {
			// Children are tested before the parent, so a shape drawn inside a group is found
			// ahead of the group's own bounds.
			for (int i=0; i < primitives.Count; i++) {

				if (((Primitive)(primitives[i])).GetPrimitives() != null) {
					Primitive childMatch = RecursePrimitivesHitTest(((Primitive)(primitives[i])).GetPrimitives(), point);
					if (childMatch != null) 
						return childMatch;
				} 
				
				if (((Primitive)(primitives[i])).HitTest(point)) {
					return (Primitive)(primitives[i]);
				}
			}
			return null;
		}
	}
}
