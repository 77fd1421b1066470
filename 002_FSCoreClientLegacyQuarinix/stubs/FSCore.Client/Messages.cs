// Stand-in for the FSCore client SDK's messages: only the members that the wrapper uses.
using System;

namespace FSCore.Client.Messaging
{
    /// <summary>
    /// Both values are fixed at construction; the tests look for command ion3light with message
    /// off.
    /// </summary>
    public class StandardMessage
    {
        public StandardMessage(string command, string message)
        {
            Command = command;
            Message = message;
        }

        public string Command { get; }
        public string Message { get; }
    }

    public class ShotMessage
    {
        /// <summary>
        /// Program parses each value as a double and casts it to float before setting it here.
        /// </summary>
        public float Speed { get; set; }
        public float HorizontalAngle { get; set; }
        public float VerticalAngle { get; set; }
    }

    public class SimBoothDataMessage
    {
        /// <summary>
        /// The wrapper turns these into screen size by multiplying by 100 and truncating.
        /// </summary>
        public double ImageWidth { get; set; }
        public double ImageHeight { get; set; }
    }

    public class ReceivedGeneralMessageEventArgs : EventArgs
    {
        /// <summary>
        /// Defaults to the local time at which the arguments were built.
        /// </summary>
        public DateTime Time { get; set; } = DateTime.Now;
        public string Type { get; set; }
        public string Command { get; set; }
        public string Message { get; set; }
    }

    public class ReceivedShotMessageEventArgs : EventArgs
    {
        public ShotMessage Shot { get; set; }
    }

    public class ReceivedBoothDataEventArgs : EventArgs
    {
        public SimBoothDataMessage BoothData { get; set; }
    }

    public class ReceivedCameraDetectionStatusEventArgs : EventArgs
    {
    }
}
