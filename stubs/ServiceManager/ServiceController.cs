// Stand-in for System.ServiceProcess.ServiceController (Mono's throws NotImplementedException): start, stop and wait on a service of the stand-in service manager.
using System;
using System.Threading;
using ServiceManager;

namespace System.ServiceProcess
{
    public enum ServiceControllerStatus { Stopped = 1, StartPending = 2, StopPending = 3, Running = 4, ContinuePending = 5, PausePending = 6, Paused = 7 }

    public class ServiceController : IDisposable
    {
        public string ServiceName { get; set; }

        public ServiceControllerStatus Status
        {
            get
            {
                var estado = Registro.Estado(ServiceName);
                // Only Running, StartPending and Stopped are ever reported. StopPending and
                // Paused, which the real class can report, never are.
                return estado == "Running" ? ServiceControllerStatus.Running : estado == "Start Pending" ? ServiceControllerStatus.StartPending : ServiceControllerStatus.Stopped;
            }
        }

        public void Start() => Registro.Iniciar(ServiceName);

        public void Stop() => Registro.Parar(ServiceName);

        public void WaitForStatus(ServiceControllerStatus desiredStatus, TimeSpan timeout)
        {
            var limite = DateTime.UtcNow + timeout;
            while (Status != desiredStatus)
            {
                if (DateTime.UtcNow >= limite) throw new TimeoutException("Time out has expired and the operation has not been completed.");
                Thread.Sleep(250);
            }
        }

        public void Dispose() { }
    }
}
