// Stand-in for the ActiveX wrapper of the maker's capture control (AxNkBioSolution.AxNeokorosFPMultiCapture): a WinForms
// control that holds the sensors, the template base of the capture server at ServerAddress, and raises the capture events
// on the UI thread. A capture reads three samples from the finger files of the sensor's folder (see Interop.NkBioSolution),
// waiting while no finger lies on the sensor, until the sensor goes back to Ready.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using NkBioSolution;

namespace AxNkBioSolution
{
    public class INeokorosFPMultiCaptureEvents_OnCapturedEvent
    {
        public NeokorosFPCapture sensor;
        public int captureIndex;
        public INeokorosFPMultiCaptureEvents_OnCapturedEvent(NeokorosFPCapture sensor, int captureIndex) { this.sensor = sensor; this.captureIndex = captureIndex; }
    }

    public class INeokorosFPMultiCaptureEvents_OnEndCaptureEvent
    {
        public NeokorosFPCapture sensor;
        public bool captureOk;
        public INeokorosFPMultiCaptureEvents_OnEndCaptureEvent(NeokorosFPCapture sensor, bool captureOk) { this.sensor = sensor; this.captureOk = captureOk; }
    }

    public class INeokorosFPMultiCaptureEvents_OnExistingFingerprintEvent
    {
        public int id;
        public string sCode;
        public int iFingerIndex;
        public INeokorosFPMultiCaptureEvents_OnExistingFingerprintEvent(int id, string sCode, int iFingerIndex) { this.id = id; this.sCode = sCode; this.iFingerIndex = iFingerIndex; }
    }

    public delegate void INeokorosFPMultiCaptureEvents_OnCapturedEventHandler(object sender, INeokorosFPMultiCaptureEvents_OnCapturedEvent e);
    public delegate void INeokorosFPMultiCaptureEvents_OnEndCaptureEventHandler(object sender, INeokorosFPMultiCaptureEvents_OnEndCaptureEvent e);
    public delegate void INeokorosFPMultiCaptureEvents_OnExistingFingerprintEventHandler(object sender, INeokorosFPMultiCaptureEvents_OnExistingFingerprintEvent e);

    public class AxNeokorosFPMultiCapture : Control
    {
        readonly List<NeokorosFPCapture> sensores = new List<NeokorosFPCapture>();

        public AxNeokorosFPMultiCapture() { Base = new NeokorosFPBase(() => ServerAddress); }

        public event INeokorosFPMultiCaptureEvents_OnCapturedEventHandler OnCaptured;
        public event INeokorosFPMultiCaptureEvents_OnEndCaptureEventHandler OnEndCapture;
        public event INeokorosFPMultiCaptureEvents_OnExistingFingerprintEventHandler OnExistingFingerprint;

        public NeokorosFPBase Base { get; }
        public string ServerAddress { get; set; }
        public bool LocalExtraction { get; set; }
        public bool ContinueOnError { get; set; }
        /// <summary>When set, a capture whose samples agree reports each template of the base of the same finger.</summary>
        public bool ExistenceVerification { get; set; }
        /// <summary>The terminals' collection (NkHwSdk.NeokorosFPMultiTerminal), held as the control's object property.</summary>
        public object MultiTerminal { get; set; }

        string[] SensoresUsb
        {
            get
            {
                var pasta = System.IO.Path.Combine(Estado.Pasta, "usb");
                return System.IO.Directory.Exists(pasta)
                    ? System.IO.Directory.GetDirectories(pasta).Select(System.IO.Path.GetFileName).OrderBy(s => s, StringComparer.Ordinal).ToArray()
                    : new string[0];
            }
        }

        public int AvailableSensorCount => SensoresUsb.Length;

        public string AvailableSensorNumber(int index) => SensoresUsb[index];

        public NeokorosFPCapture Sensor(int index) => sensores[index];

        public void SetModeAll(NkFPOperationMode mode)
        {
            foreach (var s in sensores) s.OperationMode = mode;
        }

        public NeokorosFPCapture Get(string serial) =>
            sensores.FirstOrDefault(s => s.SensorSerialNumber == serial) ?? throw new COMException("Sensor " + serial + " not connected");

        /// <summary>Connects the sensor of that serial through the capture server at host.</summary>
        public NeokorosFPCapture Add(string serial, string host, int resolution)
        {
            var pasta = Estado.PastaSensor(serial) ?? throw new COMException("Sensor " + serial + " not found");
            var sensor = new NeokorosFPCapture(serial, pasta) { IniciarCaptura = Capturar };
            sensores.Add(sensor);
            return sensor;
        }

        public void Remove(string serial) => sensores.RemoveAll(s => s.SensorSerialNumber == serial);

        void Capturar(NeokorosFPCapture sensor)
        {
            var amostras = new List<byte[]>();
            var relogio = new Timer { Interval = 100 };
            relogio.Tick += (o, a) =>
            {
                if (sensor.OperationMode != NkFPOperationMode.Capture) { relogio.Dispose(); return; }
                var amostra = sensor.LerAmostra(amostras.Count + 1);
                if (amostra == null) return;
                amostras.Add(amostra);
                OnCaptured?.Invoke(this, new INeokorosFPMultiCaptureEvents_OnCapturedEvent(sensor, amostras.Count));
                if (amostras.Count < 3) return;
                relogio.Dispose();
                bool ok = Estado.Conferem(amostras[0], amostras[1]) && Estado.Conferem(amostras[0], amostras[2]);
                if (ok)
                {
                    sensor.TemplateCapturado = amostras[2];
                    if (ExistenceVerification)
                        foreach (var r in Base.Ler().Where(r => Estado.Conferem(r.Dados, amostras[2])))
                            OnExistingFingerprint?.Invoke(this, new INeokorosFPMultiCaptureEvents_OnExistingFingerprintEvent(r.Id, r.Codigo, r.Dedo));
                }
                OnEndCapture?.Invoke(this, new INeokorosFPMultiCaptureEvents_OnEndCaptureEvent(sensor, ok));
            };
            relogio.Start();
        }
    }
}
