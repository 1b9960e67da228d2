/*
 * Drives a list of Worker objects from one System.Threading.Timer that first fires after
 * InitialDelay ms and then every Interval ms. On each tick, Handle_OnTick hands every enabled
 * worker to a pool thread through the delegate's BeginInvoke. AsyncDoWork then points the worker's
 * done callback at this provider and runs _DoWork, so results reach AsyncWorkDone, while
 * exceptions reach AsyncWorkError or are rethrown when no handler is attached. The Workers list
 * doubles as the lock shared by ticks, Stop and the type-based lookups. The constructors that take
 * workers call Start at once.
 */
using System;
using System.Collections.Generic;
using System.Threading;

namespace Elvovex.Async
{
    public class AsyncServiceProvider
    {
		public event AsyncErrorEventHandler AsyncWorkError;
		public event AsyncWorkDoneEventHandler AsyncWorkDone;
		
		private delegate void dlg_AsyncDoWork(Worker worker);
		/// <summary>
		/// Timer period in milliseconds; 300000 ms gives five minutes between ticks.
		/// </summary>
		private const int INTERVAL = 300000;
		/// <summary>
		/// Delay before the first tick, 5000 ms or five seconds.
		/// </summary>
		private const int INITIAL_DELAY = 5000;
		private dlg_AsyncDoWork _asyncDoWork;
		private int _Interval = INTERVAL;
		private int _InitialDelay = INITIAL_DELAY;
		private object _ServiceStateSynchronizer = new object();
		private ServiceState _ServiceState;

		public AsyncServiceProvider()
		{
			_asyncDoWork = AsyncDoWork;
			Workers = new List<Worker>();
		}

		public AsyncServiceProvider(Worker backupProvider) : this()
		{
			Workers.Add(backupProvider);
			Start();
		}

		public AsyncServiceProvider(List<Worker> backupProvidersList) : this()
		{
			Workers = backupProvidersList;
			Start();
		}

		public Timer ServiceTimer { get; set; }
		public List<Worker> Workers { get; set; }

		public virtual int Interval
		{
			get { return _Interval; }
			set { _Interval = value; }
		}

		public virtual int InitialDelay
		{
			get { return _InitialDelay; }
			set { _InitialDelay = value; }
		}

		public virtual ServiceState ServiceState
		{
			get
			{
				lock (_ServiceStateSynchronizer)
				{
					return _ServiceState;
				}
			}
			private set
			{
				lock (_ServiceStateSynchronizer)
				{
					_ServiceState = value;
				}
			}
		}

		public void Start()
		{
			TimerCallback timerCallBack = Handle_OnTick;
			if (ServiceTimer != null)
				ServiceTimer.Dispose();
			// Interval and InitialDelay are read only here, so changing them later takes effect
			// only when Start runs again; the earlier timer is disposed first so only the newest
			// one keeps ticking.
			ServiceTimer = new Timer(timerCallBack, null, InitialDelay, Interval);
			_ServiceState = ServiceState.Running;
		}

		public void Stop()
		{
			if (ServiceTimer != null)
				lock (Workers)
				{
					ServiceTimer.Dispose();
					ServiceTimer = null;
					ServiceState = ServiceState.Stopped;
					StopAllWorkers();
				}
		}

		private void StopAllWorkers()
		{
			foreach (var worker in Workers)
				worker.Stop();
		}

		private void DisableAllWorkers()
		{
			foreach (var worker in Workers)
				worker.Disable();
		}

		private void EnableAllWorkers()
		{
			foreach (var worker in Workers)
				worker.Enable();
		}

		private void Handle_OnTick(object stateInfo)
		{
			Worker currentWorker = null;
			try
			{
				lock (Workers)
				{
					// A tick that was waiting on the lock while Stop ran sees Stopped here and
					// queues nothing.
					if (this.ServiceState == ServiceState.Stopped)
						return;
					
					foreach (var worker in Workers)
					{
						currentWorker = worker;
						// The tick does not wait for this queued call, so one slow worker never
						// delays the others in the same tick.
						if (worker.Disabled == false)
							_asyncDoWork.BeginInvoke(worker, null, null);
					}
				}
			}
			catch (Exception exception)
			{
				if (AsyncWorkError != null)
					AsyncWorkError(currentWorker, new WorkerEventArgs(exception));
				else
					throw exception;
			}
		}

		private void AsyncDoWork(Worker worker)
		{
			try
			{
				worker.AsyncWorkDoneCallBack = AsyncWorkDoneCallBack_Handler;
				worker._DoWork();
			}
			catch (Exception exception)
			{
				if (AsyncWorkError != null)
					AsyncWorkError(worker, new WorkerEventArgs(exception));
				else
					throw exception;
			}
		}

		private void AsyncWorkDoneCallBack_Handler(object sender, WorkerEventArgs e)
		{
			if (AsyncWorkDone != null)
				AsyncWorkDone(sender, e);
		}

		public T GetFirstWorker<T>()
		{
			lock (Workers)
			{
				foreach (var worker in Workers)
					if (worker.GetType() == typeof(T))
						return (T) Convert.ChangeType(worker, typeof (T));
			}
			return default(T);
		}
		
		public void DisableWorkers<T>()
		{
			lock (Workers)
			{
				foreach (var worker in Workers)
					if (worker.GetType() == typeof(T))
						worker.Disable();
			}
		}

		public void RunOnNextTick<T>()
		{
			foreach(var worker in Workers)
			{
				if (worker.GetType() == typeof(T))
					worker.OverrideIntervalOnce = true;
			}
		}
    }

    public enum ServiceState
    {
        Stopped = 0,
        Running = 1,
    }

    public delegate void AsyncErrorEventHandler(object sender, WorkerEventArgs e);
    public delegate void AsyncWorkDoneEventHandler(object sender, WorkerEventArgs e);
}
