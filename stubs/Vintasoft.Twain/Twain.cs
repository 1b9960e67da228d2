// Stand-in for Vintasoft.Twain (TWAIN scanner access): the members Bridges.cTwain calls. It sees
// no scanner, as on a machine with none attached: the device list is empty and source
// selection says so and returns false.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace Vintasoft.Twain
{
    /// <summary>Library registration. The stand-in has nothing to unlock and records nothing.</summary>
    public class TwainGlobalSettings
    {
        public void Register(string userName, string userEmail, string registrationCode) { }
    }

    public enum DeviceManagerState { Closed, Opened }

    public class DeviceManager
    {
        public DeviceManager(Form parentForm)
        {
            ParentForm = parentForm;
            Devices = new DeviceCollection();
        }

        public Form ParentForm { get; }
        public string ApplicationProductName { get; set; } = "";
        public DeviceManagerState State { get; private set; } = DeviceManagerState.Closed;
        public DeviceCollection Devices { get; }

        public void Open() { State = DeviceManagerState.Opened; }
        public void Close() { State = DeviceManagerState.Closed; }
    }

    public class DeviceCollection
    {
        private readonly List<Device> devices = new List<Device>();

        public int Count => devices.Count;
        public Device this[int index] => devices[index];
        public int CurrentIndex { get; set; } = -1;
        public Device Current => CurrentIndex >= 0 && CurrentIndex < devices.Count ? devices[CurrentIndex] : null;

        /// <summary>Source selection: with no device the user is told so, and it reports a cancel.</summary>
        public bool Select()
        {
            if (devices.Count == 0) { MessageBox.Show("No TWAIN scanner is found.", "Select Source"); return false; }
            if (CurrentIndex < 0) CurrentIndex = 0;
            return true;
        }
    }

    public class DeviceInfo
    {
        public string ProductName { get; set; } = "";
    }

    public class Device
    {
        public DeviceInfo Info { get; } = new DeviceInfo();
        public bool ModalUI { get; set; }
        public bool ShowUI { get; set; }

        public event EventHandler<ImageAcquiredEventArgs> ImageAcquired;
        public event EventHandler ScanCanceled;
        public event EventHandler<ScanFailedEventArgs> ScanFailed;
        public event EventHandler UserInterfaceClosed;

        /// <summary>No device is present to scan from: the scan fails.</summary>
        public void Acquire()
        {
            ScanFailed?.Invoke(this, new ScanFailedEventArgs("No scanner is attached."));
        }
    }

    public class AcquiredImage
    {
        private readonly Bitmap bitmap;
        public AcquiredImage(Bitmap bitmap) { this.bitmap = bitmap; }
        public Bitmap GetAsBitmap() => new Bitmap(bitmap);
    }

    public class ImageAcquiredEventArgs : EventArgs
    {
        public ImageAcquiredEventArgs(AcquiredImage image) { Image = image; }
        public AcquiredImage Image { get; }
    }

    public class ScanFailedEventArgs : EventArgs
    {
        public ScanFailedEventArgs(string errorString) { ErrorString = errorString; }
        public string ErrorString { get; }
    }
}
