/*
 * Defines the logging contract: plain informational messages, and errors that can carry an
 * exception.
 */
using System;

namespace ZennoVel.View.Logging
{
    public interface ILogger
    {
        void LogInformation(string message);

        void LogError(string message, Exception err = null);
    }
}
