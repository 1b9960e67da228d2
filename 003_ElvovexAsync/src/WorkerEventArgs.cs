/*
 * Event data for worker results and errors; Exception holds a failure and Tag holds any result.
 */
using System;

namespace Elvovex.Async
{
    public class WorkerEventArgs : EventArgs
    {
        public Exception Exception { get; set; }
        public object Tag { get; set; }
        public WorkerEventArgs() : base() { }

        public WorkerEventArgs(Exception exception)
            : base()
        {
            Exception = exception;
        }
    }
}
