using System;
using System.Collections;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;


namespace Infragistics.UltraChart.Resources
{
	/// <summary>
	/// Kind of change found in one collection item when comparing against a snapshot.
	/// </summary>
	public enum Delta
	{
		Equal,
		Add,
		Remove
	}

	/// <summary>
	/// Records property values keyed by dotted property paths, such as "Axis.X.Visible", and
	/// reports only those whose value differs from the last snapshot.
	/// </summary>
	public class Dvs
	{
		//this is a manually modified viewstate mechanism that we wrote for our
		//test control since _ctrl.ViewState[] did not give us what we needed -
		//it gave us all the properties of the serialized state even if they 
		//weren't modified.  Since we just wanted the delta, which allows us to
		//efficiently use xml, we built this manual viewstate system.

		protected Hashtable SnapshotState = new Hashtable();

		
		public Dvs()
		{
		}

		/// <summary>
		/// Returns the value stored at the last snapshot, or null when the key is unknown.
		/// </summary>
		public object GetDefault(string index)
		{
			return SnapshotState[index];
		}

		/// <summary>
		/// Builds a table of path to current value for every tracked property whose value no longer
		/// equals its snapshot.
		/// </summary>
		public Hashtable GetChangesSinceLastSnapshot(object component)
		{
			Hashtable SaveState = new Hashtable();
			ArrayList WorkingComponentState;
			ArrayList ResultArray;
		
			foreach(string key in SnapshotState.Keys)
			{
				object componentState = DigAndGetProperty(key,component);
				object snapshotState = SnapshotState[key]; 

				// Collections get an item-level comparison only when both current and snapshot
				// values are present.
				if(snapshotState != null && componentState != null)
				{
					//if we happen to stumble upon a collection, perform our custom delta, if not just go with default
					if(componentState is IList)
					{
						// The list is copied so adding or removing diff operands never changes the
						// component's own collection.
						WorkingComponentState = new ArrayList(componentState as IList);
						ResultArray = GetCollectionDelta(WorkingComponentState, snapshotState);

						//now add all the modified collection data into a collection and stuff that into the return hastable
						//if that object hasn't changed bc GetSimpleDelta would have returned true.
						foreach(VSDelta diff in ResultArray)
						{
							switch(diff.Diff)
							{
								case Delta.Add:
									WorkingComponentState.Add(diff.Operand);
									break;
								case Delta.Remove:
									WorkingComponentState.Remove(diff.Operand);
									break;
								case Delta.Equal:
									//do absolutely nothing - we'll be adding this to the hashtable where
									//all simple types are stored
									break; 
							}
						}

						//If no diff records, don't do anything and continue with the next property
						if (WorkingComponentState.Count == 0)
							continue;

						SaveState.Add(key,WorkingComponentState);
						continue;
					}
					
					//otherwise we should be one of the simple data types or an object with an overloaded
					//GetHashCode and .Equals function so we should be able to use the standard .Net delta mechanism
					if(!GetSimpleDelta(componentState,snapshotState))
						SaveState.Add(key,componentState);

					continue;
				}


				// Reached when either value is null; a null compared with a non-null value counts
				// as a change.
				if(!GetSimpleDelta(componentState,snapshotState))
					SaveState.Add(key,componentState);
				
			}
		
			return SaveState;
		}

		/// <summary>
		/// Refreshes the stored value for every already tracked key from the component.
		/// </summary>
		public void TakeSnapshotOfState(object component)
		{
			// The keys are copied first because assigning into the table during a foreach over its
			// own Keys would invalidate the enumeration.
			ArrayList lookupArray = new ArrayList(SnapshotState.Keys);

			foreach(string key in lookupArray)
			{
				object componentState = DigAndGetProperty(key,component);

				
				if(componentState is ICollection)
				{
					// Collections are copied so later changes to the live collection do not also
					// change the snapshot.
					SnapshotState[key] = new ArrayList(componentState as ICollection);
					continue;
				}

				SnapshotState[key] = componentState;


			}

		}

		/// <summary>
		/// savedState must be a Hashtable of path to value, as returned by
		/// GetChangesSinceLastSnapshot; other types throw InvalidCastException.
		/// </summary>
		public void LoadViewState(object component, object savedState)
		{
			Hashtable diff = (Hashtable)savedState;

			foreach(string key in diff.Keys)
			{
				//assuming we're always passing in simple types
				DigAndSetProperty(key,component,diff[key]);
			}

		}

		/// <summary>
		/// Follows a dotted path and sets the last property on the object that owns it; returns the
		/// value that was there before.
		/// </summary>
		public object DigAndSetProperty(string keyName, object component, object propertyValue)
		{
			object origVal = null; //we need this for reference outside the inner scope

			//base case
			if(keyName.Length > 0)
			{
				PropertyDescriptorCollection propCol = null;
				PropertyDescriptor prop =null; //we need this for reference outside the inner scope
				object WorkingObject = null; //we need this for reference outside the inner scope

				// "A.B.C" reads A from the component and B from that value, then C is set on the
				// result of B.
				string[] keys = keyName.Split('.');

				if(keys.Length > 0)
				{
					propCol = TypeDescriptor.GetProperties(component);
					prop = propCol[keys[0]];
					WorkingObject = component;
					// An unknown path segment gives a null descriptor, and calling it throws
					// NullReferenceException.
					origVal = prop.GetValue(component);

					for(int i=1; i<keys.Length;i++)
					{
						//back up prop
						WorkingObject = origVal;
						
						//lower down
						propCol = TypeDescriptor.GetProperties(origVal);
						prop = propCol[keys[i]];
						origVal = prop.GetValue(origVal);
					}

				}
				
				//you've reached the last value
				if(prop != null && WorkingObject !=null)
				{
					// ArrayList values are merged into the existing list, adding only items it
					// does not already contain, rather than replacing the list.
					if (propertyValue is ArrayList)
					{
						foreach(object obj in (IList)propertyValue)
						{
							if(!((IList)prop.GetValue(WorkingObject)).Contains(obj))
							{
								((IList)prop.GetValue(WorkingObject)).Add(obj);
							}
						}
					}
					else
						prop.SetValue(WorkingObject, propertyValue);
				}

			}
			
			return origVal;
		}

		/// <summary>
		/// Reads the value at the end of a dotted path; an empty path returns null.
		/// </summary>
		public object DigAndGetProperty(string keyName, object component)
		{
			object retObj = null;
			//base case
			if(keyName.Length > 0)
			{
				PropertyDescriptorCollection propCol = null;
				PropertyDescriptor prop =null; //we need this for reference outside the inner scope

				string[] keys = keyName.Split('.');

				if(keys.Length > 0)
				{
					propCol = TypeDescriptor.GetProperties(component);
					prop = propCol[keys[0]];
					retObj = prop.GetValue(component);

					for(int i=1; i<keys.Length;i++)
					{
						//lower down
						propCol = TypeDescriptor.GetProperties(retObj);
						prop = propCol[keys[i]];
						retObj = prop.GetValue(retObj);
					}
				}
			}

			return retObj;
		}

		/// <summary>
		/// Returns true when the two values are equal, so no change is recorded; two nulls count as
		/// equal.
		/// </summary>
		protected virtual bool GetSimpleDelta(object componentState, object snapshotState)
		{
			bool retval = false;

			if(componentState == null)
				retval = snapshotState == null;
			else
				retval = componentState.Equals(snapshotState);

			return retval;
		}

		/// <summary>
		/// Both arguments must implement IList; a snapshot value is always an ArrayList copy.
		/// </summary>
		protected virtual ArrayList GetCollectionDelta(object compState, object shotState)
		{
			ArrayList retVal = new ArrayList();

            //Cast the second parameter also to Ilist because the snapshot stores the 
            // collection in an ArrayList

			IList WorkingComponentState = (IList) compState;
			IList WorkingSnapshotState = (IList) shotState;

			if(SnapshotState != null)
			{
				foreach(object obj in WorkingComponentState)
				{
					if(WorkingSnapshotState.Contains(obj))
                    {
						// Items present in both lists are marked for removal, so only added items
						// survive in the caller's working copy.
						retVal.Add(new VSDelta(Delta.Remove,obj));
					}

				}
			}

			return retVal;
		}



	}


	
		/// <summary>
		/// A single collection change: the kind of change and the item it applies to.
		/// </summary>
		public class VSDelta
		{
			public Delta Diff
			{
				get{ return diff;}
				set{ diff = value;}
			}

			public object Operand
			{
				get{ return operand;}
				set{ operand = value;}
			}

			private Delta diff = Delta.Equal;
			private object operand = null;

			public VSDelta(Delta del, object operand)
			{
				diff = del;
				this.operand = operand;
			}




	}
}
