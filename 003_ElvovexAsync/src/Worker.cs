using System;
using System.IO;
using System.Reflection;
using System.Threading;

namespace Elvovex.Async
{
	/// <summary>
	/// Worker do not allow parallize work to same worker instance.
	/// It means that if current OnTick is still in working state (ServiceProvider interval is
	/// smaller that this function execution time)
	/// </summary>
	public abstract class Worker
	{
		/// <summary>
		/// Milliseconds, counted from the worker's first call, not from provider start.
		/// </summary>
		private const double INITIAL_DELAY = 0;
		private const double INTERVAL = 0;
		private const IntervalCalulation INTERVAL_CALCULATION_END = IntervalCalulation.End;
		private string _ApplicationName;
		private object _Tag;
		private double _InitialDelay = INITIAL_DELAY;
		private double _Interval = INTERVAL;
		private bool _OverrideIntervalOnce = false;
		private bool _StopRequested = false;
		private bool _Disabled = false;
		
		public event EventHandler OnStopRequested;
		private object synchronizationObject = new object();
		private object synchronizationDoWorkInternalObject = new object();
		private object _ApplicationNameSynchronizer = new object();
		private object _TagSynchronizer = new object();
		private object _InitialDelaySynchronizer = new object();
		private object _IntervalSynchronizer = new object();
		private object _OverrideIntervalOnceSynchronizer = new object();
		private object _IntervalCalculationSynchronizer = new object();
		private IntervalCalulation _IntervalCalculation = INTERVAL_CALCULATION_END;
		private object _FirstCallTimeSynchronizer = new object();
		private DateTime? _FirstCallTime = null;
		private object _LastTimeCalledSynchronizer = new object();
		private DateTime? _LastTimeCalled = null;
		private object _StopSynchronizer = new object();
		private object _DisableSynchronizer = new object();
		private AsyncWorkDoneEventHandler _AsyncWorkDoneCallBack = (sender, e) => { };

		public Worker()
		{
			// By default a run that overlaps a still-running one is skipped rather than run in
			// parallel.
			WaitToComplete = true;

			// ApplicationName default value, can be changed.
			string file = Assembly.GetEntryAssembly().Location;
			ApplicationName = Path.GetFileNameWithoutExtension(file);
		}

		public string ApplicationName
		{
			get 
			{
				return _ApplicationName; 
			}
			set
			{
				lock (_ApplicationNameSynchronizer)
				{
					_ApplicationName = value; 	
				}				
			}
		}

		public object Tag
		{
			get 
			{ 
				return _Tag; 
			}
			set
			{
				lock (_TagSynchronizer)
				{
					_Tag = value; 	
				}				
			}
		}

		public virtual double InitialDelay
		{
			get 
			{ 
				return _InitialDelay; 
			}
			set
			{
				lock (_InitialDelaySynchronizer)
				{
					_InitialDelay = value; 	
				} 				
			}
		}

		public virtual double Interval
		{
			get 
			{ 
				return _Interval; 
			}
			set
			{
				lock (_IntervalSynchronizer)
				{
					_Interval = value; 	
				} 				
			}
		}

		public virtual bool OverrideIntervalOnce
		{
			get
			{
				return _OverrideIntervalOnce;
			}
			set
			{
				lock (_OverrideIntervalOnceSynchronizer)
				{
					_OverrideIntervalOnce = value;
				}
			}
		}
		
		public virtual IntervalCalulation IntervalCalculation
		{
			get 
			{ 
				return _IntervalCalculation; 
			}
			set
			{
				lock (_IntervalCalculationSynchronizer)
				{
					_IntervalCalculation = value; 	
				} 				
			}
		}

		public bool WaitToComplete { get; set; }

		public virtual DateTime? FirstCallTime
		{
			get 
			{ 
				return _FirstCallTime; 
			}
			set
			{
				lock (_FirstCallTimeSynchronizer)
				{
					_FirstCallTime = value; 	
				} 				
			}
		}

		public virtual DateTime? LastTimeCalled
		{
			get 
			{ 
				return _LastTimeCalled; 
			}
			set
			{
				lock (_LastTimeCalledSynchronizer)
				{
					_LastTimeCalled = value; 	
				} 				
			}
		}

		protected bool StopRequested
		{
			get 
			{ 
				return _StopRequested; 
			}
			set
			{
				lock (_StopSynchronizer)
				{
					_StopRequested = value; 	
				} 
			}
		}

		public virtual bool Disabled
		{
			get 
			{ 
				return _Disabled; 
			}
			set
			{
				lock (_DisableSynchronizer)
				{
					_Disabled = value; 	
				} 				
			}
		}

		public void Disable()
		{
			Stop();
			this.Disabled = true;
		}

		public void Enable()
		{
			this.Disabled = false;
		}

		internal AsyncWorkDoneEventHandler AsyncWorkDoneCallBack
		{
			get 
			{ 
				return _AsyncWorkDoneCallBack; 
			}
			set
			{
				lock (_AsyncWorkDoneCallBack)
				{
					_AsyncWorkDoneCallBack = value;
				} 				
			}
		}

		internal void _DoWork()
		{
			
			//Save the first call time...
			if (FirstCallTime == null)
				FirstCallTime = DateTime.Now;
			
			//Subtract InitialDelay
			if (InitialDelay > 0)
			{
				DateTime now = DateTime.Now;
				if (now.Subtract(FirstCallTime.Value).TotalMilliseconds < InitialDelay)
					return;
			}

			//If user requested to wait to complete, exclusively work
			if (WaitToComplete)
				DoWorkWithWait();
			else
				DoWorkInternal();
		}

		// Worker DoWork, non blocking interface, will run asynchronously.
		void DoWorkInternal()
		{
			// Only guards the interval check; if another thread holds it for over 1 second this
			// tick is skipped.
			if (Monitor.TryEnter(synchronizationDoWorkInternalObject, 1000))
			{
				try
				{
					// OverrideIntervalOnce skips the interval check for a single run, then is
					// cleared below.
					if (!OverrideIntervalOnce)
					{
						if (LastTimeCalled != null &&
							(DateTime.Now.Subtract((DateTime) LastTimeCalled).TotalMilliseconds < Interval))
							return;
					}

					if (LastTimeCalled == null)
						LastTimeCalled = DateTime.Now;

					//Reset the OverrideIntervalOnce to default value
					OverrideIntervalOnce = false;
					StopRequested = false;

					// set calculation to start
					if (IntervalCalculation == IntervalCalulation.Start)
						LastTimeCalled = DateTime.Now;
					// Since DoWork will execute under "DoWorkWithWait()",
					// we need to postpone lastTimeCalled setting to make 
					// sure no other "DoWorkWithWait" will execute more than the
					// interval, since by default "DoWorkWithWait" can last for
					// minutes or more.
					else if (IntervalCalculation == IntervalCalulation.End)
						LastTimeCalled = DateTime.MaxValue; // set it to maximum
				}
				finally
				{
					Monitor.Exit(synchronizationDoWorkInternalObject);
				}
			}
			else
				//some other task is in calulation progress - max 1 second
				return;

			WorkerDoneEventArgs args;
			try
			{
				//Run some abstruct task!
				args = DoWork();
			}
			catch (Exception)
			{
				throw;
			}
			finally
			{
				// set end of the calculation time first!
				if (IntervalCalculation == IntervalCalulation.End)
					LastTimeCalled = DateTime.Now;
			}
			// Not reached if DoWork throws; the error goes to AsyncWorkError instead.
			AsyncWorkDoneCallBack(this, args);
		}

		// override this with some work
		public virtual WorkerDoneEventArgs DoWork()
		{
			return new WorkerDoneEventArgs();
		}

		private void DoWorkWithWait()
		{
			// Non-blocking: if a run of this instance is still going, this call returns at once.
			if (Monitor.TryEnter(synchronizationObject))
			{
				try
				{
					DoWorkInternal();
				}
				finally
				{
					Monitor.Exit(synchronizationObject);
				}
			}
		}
		
		public virtual void Stop()
		{
			// Cooperative only; DoWork overrides must poll StopRequested or handle
			// OnStopRequested.
			StopRequested = true;
			EventHandler handler = OnStopRequested;
			if (handler != null)
				handler(this, EventArgs.Empty);
		}

		public enum IntervalCalulation
		{
			Start = 0,
			End = 1
		}
	}
}
