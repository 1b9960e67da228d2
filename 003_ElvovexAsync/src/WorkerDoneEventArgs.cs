/*
 * Result data returned by a worker's DoWork, carrying its value in the inherited Tag.
 */
namespace Elvovex.Async
{
    public class WorkerDoneEventArgs : WorkerEventArgs
    {
        public WorkerDoneEventArgs() : base() { }
    }
}
