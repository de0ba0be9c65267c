using System;
using InTheHand.Net;
using InTheHand.Net.Bluetooth;
using InTheHand.Net.Ports;
using InTheHand.Net.Sockets;

namespace Miteza
{
    /// <summary>
    /// Bluetooth printer link: BTClient searches devices (Setup), CreateVitualPort binds a virtual
    /// COM port (COM7) to the chosen printer, Close removes the binding again.
    /// </summary>
    public class BluetoothPort
    {
        public static BluetoothClient BTClient;
        public static BluetoothSerialPort m_bthVirtualPort;

        /// <summary>
        /// Run by SeriellerDruckerPort's field initialiser, i.e. with MainForm's static fields, so
        /// BTClient exists before Setup searches for printers.
        /// </summary>
        public BluetoothPort(string port_name, string bt_adresse, string pin_code)
        {
            if (BTClient == null)
            {
                BTClient = new BluetoothClient();
            }
        }

        public static void CreateVitualPort(string port_name, string bt_adresse, string pin_code)
        {
            Close();
            if (bt_adresse == "")
            {
                return; // no printer chosen in Setup yet
            }
            BluetoothAddress adresse = BluetoothAddress.Parse(bt_adresse);
            if (pin_code != "")
            {
                BluetoothSecurity.SetPin(adresse, pin_code);
            }
            m_bthVirtualPort = BluetoothSerialPort.CreateClient(port_name, new BluetoothEndPoint(adresse, BluetoothService.SerialPort));
        }

        public static void Close()
        {
            if (m_bthVirtualPort != null)
            {
                m_bthVirtualPort.Close();
                m_bthVirtualPort = null;
            }
        }
    }
}
