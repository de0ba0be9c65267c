// Stand-in for the Bluetooth library InTheHand.Net, with the members Miteza calls.
// The devices "in range" are the lines of bluetooth-devices.txt beside this assembly:
//     <address, 12 hex digits> <TCP port on 127.0.0.1> <name>      ('#' starts a comment)
// BluetoothSerialPort.CreateClient binds a COM port to a listed device by pointing the serial-port
// replacement's mapping (environment variable MITEZA_COM<n>, see stubs/SerialPort/SerialPort.cs) at
// the device's TCP port; an address not listed maps the port to nothing (port 0). Close restores the mapping.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using InTheHand.Net.Sockets;

namespace InTheHand.Net
{
    public sealed class BluetoothAddress
    {
        readonly long wert;

        public BluetoothAddress(long wert)
        {
            this.wert = wert;
        }

        /// <summary>Reads 12 hex digits, with or without ':' or '-' between the bytes.</summary>
        public static BluetoothAddress Parse(string text)
        {
            string hex = text.Replace(":", "").Replace("-", "").Trim();
            if (hex.Length != 12)
                throw new FormatException("Keine Bluetooth-Adresse: " + text);
            return new BluetoothAddress(long.Parse(hex, NumberStyles.HexNumber, CultureInfo.InvariantCulture));
        }

        public override string ToString()
        {
            return wert.ToString("X12", CultureInfo.InvariantCulture);
        }

        public override bool Equals(object obj)
        {
            BluetoothAddress a = obj as BluetoothAddress;
            return a != null && a.wert == wert;
        }

        public override int GetHashCode()
        {
            return wert.GetHashCode();
        }
    }

    public class BluetoothEndPoint
    {
        public BluetoothEndPoint(BluetoothAddress address, Guid service)
        {
            Address = address;
            Service = service;
        }

        public BluetoothAddress Address { get; private set; }
        public Guid Service { get; private set; }
    }
}

namespace InTheHand.Net.Bluetooth
{
    public static class BluetoothService
    {
        // Serial Port Profile, the Bluetooth standard's UUID.
        public static readonly Guid SerialPort = new Guid("00001101-0000-1000-8000-00805F9B34FB");
    }

    public static class BluetoothSecurity
    {
        /// <summary>
        /// In this stub, SetPin ignores both arguments, pairs with nothing and always returns true,
        /// while the library's SetPin hands the PIN to the Windows Bluetooth stack and can return
        /// false when that fails.
        /// </summary>
        public static bool SetPin(BluetoothAddress device, string pin)
        {
            return true;
        }
    }
}

namespace InTheHand.Net.Sockets
{
    public class BluetoothDeviceInfo
    {
        internal BluetoothDeviceInfo(BluetoothAddress address, string name, int tcpPort)
        {
            DeviceAddress = address;
            DeviceName = name;
            TcpPort = tcpPort;
        }

        public BluetoothAddress DeviceAddress { get; private set; }
        public string DeviceName { get; private set; }
        internal int TcpPort { get; private set; }
    }

    public class BluetoothClient
    {
        internal static string Datei
        {
            get { return Path.Combine(Path.GetDirectoryName(typeof(BluetoothClient).Assembly.Location), "bluetooth-devices.txt"); }
        }

        public BluetoothDeviceInfo[] DiscoverDevices()
        {
            List<BluetoothDeviceInfo> liste = new List<BluetoothDeviceInfo>();
            if (File.Exists(Datei))
            {
                foreach (string zeile in File.ReadAllLines(Datei))
                {
                    string z = zeile.Trim();
                    if (z == "" || z.StartsWith("#"))
                        continue;
                    string[] teile = z.Split(new[] { ' ', '\t' }, 3, StringSplitOptions.RemoveEmptyEntries);
                    liste.Add(new BluetoothDeviceInfo(BluetoothAddress.Parse(teile[0]), teile.Length > 2 ? teile[2] : "",
                        int.Parse(teile[1], CultureInfo.InvariantCulture)));
                }
            }
            return liste.ToArray();
        }
    }
}

namespace InTheHand.Net.Ports
{
    public class BluetoothSerialPort
    {
        readonly string variable;
        readonly string vorher;

        BluetoothSerialPort(string portName, int tcpPort)
        {
            string nr = "";
            foreach (char c in portName)
                if (char.IsDigit(c)) nr += c;
            variable = "MITEZA_COM" + nr;
            vorher = Environment.GetEnvironmentVariable(variable);
            Environment.SetEnvironmentVariable(variable, tcpPort.ToString(CultureInfo.InvariantCulture));
        }

        public static BluetoothSerialPort CreateClient(string portName, BluetoothEndPoint endPoint)
        {
            int tcpPort = 0;
            foreach (BluetoothDeviceInfo info in new BluetoothClient().DiscoverDevices())
                if (info.DeviceAddress.Equals(endPoint.Address))
                    tcpPort = info.TcpPort;
            return new BluetoothSerialPort(portName, tcpPort);
        }

        public void Close()
        {
            Environment.SetEnvironmentVariable(variable, vorher);
        }
    }
}
