// Stand-in for the FSCore client SDK's client: only the members that the wrapper uses. It talks to
// the in-process CoreService stand-in.
using System;
using System.Collections.Generic;
using FSCore.Client.Messaging;
using FSCore.Core.Models;

namespace FSCore.Client
{
    /// <summary>
    /// Only GameType is read by the client, through its internal GameType property, which
    /// CoreService records on connect.
    /// </summary>
    public class CoreClientOptions
    {
        public List<TrackingSystemComponent> TrackingComponents { get; set; }
        public ClientType ClientType { get; set; }
        public GameType GameType { get; set; }
        public string GameVersion { get; set; }
        public string SecretKey { get; set; }
    }

    /// <summary>
    /// Of these seven events, the concrete client raises just three: general, shot and booth data,
    /// each through a Receive overload.
    /// </summary>
    public interface ICoreClient
    {
        event EventHandler<ReceivedGeneralMessageEventArgs> GeneralMessageReceived;
        event EventHandler<ReceivedGeneralMessageEventArgs> ResponseMessageReceived;
        event EventHandler<ReceivedShotMessageEventArgs> ShotMessageReceived;
        event EventHandler<ReceivedShotMessageEventArgs> ShotUpdateMessageReceived;
        event EventHandler<ReceivedCameraDetectionStatusEventArgs> CameraDetectionStatusReceived;
        event EventHandler<ReceivedBoothDataEventArgs> BoothDataMessageReceived;
        event EventHandler<ReceivedGeneralMessageEventArgs> GameMessageReceived;

        bool IsConnected { get; }
        void Connect();
        void LogMessage(string message);
        void SendStartStopTracking(bool start);
        void RequestBoothDataMessage();
        void SendGeneralMessage(StandardMessage message);
    }

    public class CoreClient : ICoreClient
    {
        private readonly CoreClientOptions _options;

        /// <summary>
        /// The owner argument is ignored; options are read only when Connect asks for GameType, so
        /// null options fail there rather than here.
        /// </summary>
        public CoreClient(object owner, CoreClientOptions options)
        {
            _options = options;
        }

        internal GameType GameType => _options.GameType;

#pragma warning disable CS0067 // events that the stand-in service never raises
        public event EventHandler<ReceivedGeneralMessageEventArgs> GeneralMessageReceived;
        public event EventHandler<ReceivedGeneralMessageEventArgs> ResponseMessageReceived;
        public event EventHandler<ReceivedShotMessageEventArgs> ShotMessageReceived;
        public event EventHandler<ReceivedShotMessageEventArgs> ShotUpdateMessageReceived;
        public event EventHandler<ReceivedCameraDetectionStatusEventArgs> CameraDetectionStatusReceived;
        public event EventHandler<ReceivedBoothDataEventArgs> BoothDataMessageReceived;
        public event EventHandler<ReceivedGeneralMessageEventArgs> GameMessageReceived;
#pragma warning restore CS0067

        public bool IsConnected { get; private set; }

        public void Connect()
        {
            // Set before the service call because CoreService.Connect raises the auth response
            // synchronously, so a handler checking IsConnected already sees true.
            IsConnected = true;
            CoreService.Connect(this);
        }

        public void LogMessage(string message) => Console.Error.WriteLine(message);

        /// <summary>
        /// Tracking state is one global flag in CoreService, so a stop sent by any client halts
        /// shot delivery to every connected client.
        /// </summary>
        public void SendStartStopTracking(bool start) => CoreService.StartStopTracking(start);

        /// <summary>
        /// The reply comes back synchronously through BoothDataMessageReceived before this returns,
        /// or never if no booth data was set.
        /// </summary>
        public void RequestBoothDataMessage() => CoreService.RequestBoothData(this);

        /// <summary>
        /// The message is only appended to the service's list; nothing answers it.
        /// </summary>
        public void SendGeneralMessage(StandardMessage message) => CoreService.GeneralMessages.Add(message);

        /// <summary>
        /// All three Receive overloads are called by CoreService on its own thread, and with no
        /// subscriber the null-conditional invoke does nothing.
        /// </summary>
        internal void Receive(ReceivedGeneralMessageEventArgs message) => GeneralMessageReceived?.Invoke(this, message);

        internal void Receive(ShotMessage shot) => ShotMessageReceived?.Invoke(this, new ReceivedShotMessageEventArgs { Shot = shot });

        internal void Receive(SimBoothDataMessage boothData) => BoothDataMessageReceived?.Invoke(this, new ReceivedBoothDataEventArgs { BoothData = boothData });
    }
}
