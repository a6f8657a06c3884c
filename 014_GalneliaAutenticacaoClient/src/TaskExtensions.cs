/*
 * Races a task against a delay of duration milliseconds. If the task wins, either its first inner
 * exception is rethrown or its result is returned. Otherwise abortAction runs, and a plain
 * Exception with the message Task timeout is thrown.
 */
using System;
using System.Threading.Tasks;

namespace Galnelia.Autenticacao.Client
{
    public static class TaskExtensions
    {
        public static async Task<T> WithTimeout<T>(this Task<T> task, int duration, Action abortAction = null)
        {
            if (await Task.WhenAny(task, Task.Delay(duration)).ConfigureAwait(false) == task)
            {
                if (task.IsFaulted)
                {
                    throw task.Exception.InnerException;
                }
                else
                {
                    return task.Result;
                }
            }
            else
            {
                if (abortAction != null)
                {
                    abortAction();
                }
                throw new Exception("Task timeout");
            }
        }
    }
}
