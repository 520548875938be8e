using System;
using System.Collections.Generic;
using System.IO.Ports;

namespace EMVCore.TorvovanTerminal.TorvovanManager
{
    /// <summary>
    /// A serial port the reader may be reached on, as offered to the device selection UI.
    /// </summary>
    public class PortInfo
    {
        public string PortName { get; set; }

        /// <summary>
        /// What the selection keeps as PriorityDeviceIdentify for this port.
        /// </summary>
        public string Identify { get; set; }

        public string Description { get; set; }
    }

    /// <summary>
    /// Lists the serial ports of this machine as reader candidates.
    /// </summary>
    public class SelectDevice
    {
        private EAManager manager;

        public SelectDevice(EAManager manager)
        {
            this.manager = manager;
        }

        public List<PortInfo> GetDevices()
        {
            List<PortInfo> devices = new List<PortInfo>();
            foreach (string portName in SerialPort.GetPortNames())
            {
                PortInfo info = new PortInfo();
                info.PortName = portName;
                info.Identify = portName;
                info.Description = portName;
                devices.Add(info);
            }
            return devices;
        }
    }
}
