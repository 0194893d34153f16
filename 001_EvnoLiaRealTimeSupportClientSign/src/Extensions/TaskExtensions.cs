/*
 * Starts a task that has not been started yet, without waiting for it.
 */
using System.Threading.Tasks;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Extensions
{
    public static class TaskExtensions
    {
        public static void AsAction(this Task task)
        {
            if (task is null)
            {
                return;
            }

            // Only a cold task built with the Task constructor is in Created. Running or finished
            // tasks are left alone, since Start on them would throw.
            if (task.Status == TaskStatus.Created)
            {
                task.Start();
            }
        }
    }
}
