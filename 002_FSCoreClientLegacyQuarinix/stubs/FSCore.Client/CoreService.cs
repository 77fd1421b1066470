// Stand-in for the FSCore core service and its cameras, in process: it answers a connect with an
// auth response, answers a booth-data request with the booth data it was given, records tracking
// start/stop and general messages, and passes a shot it is handed to the connected clients while
// tracking runs.
using System.Collections.Generic;
using FSCore.Client.Messaging;
using FSCore.Core.Models;

namespace FSCore.Client
{
    public static class CoreService
    {
        private static readonly List<CoreClient> Clients = new List<CoreClient>();

        /// <summary>The booth data that a booth-data request is answered with; none, no answer.</summary>
        public static SimBoothDataMessage BoothData { get; set; }

        /// <summary>The game type of the client that connected last.</summary>
        public static GameType? GameType { get; private set; }

        public static int BoothDataRequests { get; private set; }

        public static bool Tracking { get; private set; }

        /// <summary>Every start (true) and stop (false) of tracking, in order.</summary>
        public static List<bool> TrackingCommands { get; } = new List<bool>();

        public static List<StandardMessage> GeneralMessages { get; } = new List<StandardMessage>();

        /// <summary>Forgets the clients, the booth data and what was recorded.</summary>
        public static void Reset()
        {
            Clients.Clear();
            BoothData = null;
            GameType = null;
            BoothDataRequests = 0;
            Tracking = false;
            TrackingCommands.Clear();
            GeneralMessages.Clear();
        }

        /// <summary>A shot from the cameras: it reaches the connected clients while tracking runs.</summary>
        public static void Shoot(ShotMessage shot)
        {
            if (!Tracking)
            {
                return;
            }
            foreach (CoreClient client in Clients.ToArray())
            {
                client.Receive(shot);
            }
        }

        internal static void Connect(CoreClient client)
        {
            Clients.Add(client);
            GameType = client.GameType;
            client.Receive(new ReceivedGeneralMessageEventArgs { Type = "AuthResponse", Command = "Auth", Message = "Connected" });
        }

        internal static void StartStopTracking(bool start)
        {
            TrackingCommands.Add(start);
            Tracking = start;
        }

        internal static void RequestBoothData(CoreClient client)
        {
            BoothDataRequests++;
            if (BoothData != null)
            {
                client.Receive(BoothData);
            }
        }
    }
}
