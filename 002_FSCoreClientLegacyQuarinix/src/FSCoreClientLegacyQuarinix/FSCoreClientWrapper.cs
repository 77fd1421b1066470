/*
 * Wraps a core tracking client behind a singleton that callers drive by calls and polling.
 * InitializeCameras maps the sport to a game type, builds a new client, subscribes its event
 * handlers and connects. The client's general-message handler completes the handshake on an auth
 * response of "connected" by requesting booth data and starting tracking. Shot and booth-data
 * events cache their values in fields, which the polling getters then read. CheckForEvent and the
 * speed and angle getters report nothing until a shot arrives, and the screen size getters fall
 * back to a local settings file until booth data arrives; initialising, restarting or setting
 * tracking mode clears the stored shot.
 */
using System;
using FSCore.Client;
using FSCore.Client.Messaging;
using FSCore.Core.Models;
using System.Collections.Generic;
using Microsoft.Extensions.Logging;
using System.Numerics;
using System.IO;
using System.Globalization;

/// <summary>
/// Mode passed to InitializeCameras, which only writes it to the log.
/// </summary>
public enum TRACK_MODES
{
    SINGLE = 0,
    DOUBLE = 1
}

public enum EventTypes
{
    NOEVENT = 0,
    SHOTINFO = 1
}

/// <summary>
/// Sport codes accepted by InitializeCameras; each maps to a client game type, with cricket mapped
/// to Baseball.
/// </summary>
public enum SPORTS
{
    FS_GOLF = 0,
    FS_BASEBALL = 1,
    FS_SOCCER = 2,
    FS_FOOTBALL = 3,
    FS_PENALTY = 4,
    FS_DARTS = 5,
    FS_CRICKET = 6
}

public enum GAME
{
}

public enum CamState
{
    Ready
}

public enum PLAYERPROFILETYPE
{
}

namespace FSCoreClientLegacyQuarinix
{
    public partial class FSCoreClientWrapper
    {
        private ICoreClient _client;
        /// <summary>
        /// Most recent shot from OnShotMessageReceived; null means no shot since the last reset,
        /// and the getters and CheckForEvent test this field rather than the cached numbers.
        /// </summary>
        private ShotMessage _lastShot;
        /// <summary>
        /// Cached from the last shot message and read only while _lastShot is non-null.
        /// </summary>
        private float _ballSpeed;
        private float _horizontalAngle;
        private float _verticalAngle;
        private Vector3 _velocityVector;
        private Vector3 _posP1;
        private Vector3 _posP2;
        private Vector3 _posScreen;
        /// <summary>
        /// Last booth data from the client; while it is null the screen size getters read the
        /// settings file instead.
        /// </summary>
        private SimBoothDataMessage _boothData;
        /// <summary>
        /// False until the handshake in OnGeneralMessageReceived completes; reset for each new
        /// client so the handshake runs again.
        /// </summary>
        private bool _initializationFinished;
        /// <summary>
        /// Tells the handshake whether to send the light-off message; Soccer until
        /// InitializeCameras sets it.
        /// </summary>
        private GameType _gameType;

        /// <summary>
        /// Created when the type is first used; both constructors are private, so Instance is the
        /// only way to get an object.
        /// </summary>
        private static FSCoreClientWrapper _instance = new FSCoreClientWrapper();
        public static FSCoreClientWrapper Instance => _instance;

        /// <summary>
        /// Throws unconditionally, so no second object can be made from an existing one.
        /// </summary>
        private FSCoreClientWrapper(FSCoreClientWrapper other)
        {
            throw new InvalidOperationException("singleton cannot be copy-constructed");
        }

        private FSCoreClientWrapper()
        {
            _initializationFinished = false;
            _gameType = GameType.Soccer;
        }

        /// <summary>
        /// Returns true once the client is built and Connect has been called, without waiting for
        /// the handshake. An exception is logged if a client exists and yields false instead of
        /// propagating.
        /// </summary>
        public bool InitializeCameras(TRACK_MODES tmMode, SPORTS spSport)
        {
            bool retVal = false;

            try
            {
                // Same mapping as SportToGameType; an unknown value falls back to Soccer.
                GameType gtType;
                switch (spSport)
                {
                    case SPORTS.FS_GOLF:
                        gtType = GameType.Golf;
                        break;
                    case SPORTS.FS_BASEBALL:
                        gtType = GameType.Baseball;
                        break;
                    case SPORTS.FS_SOCCER:
                        gtType = GameType.Soccer;
                        break;
                    case SPORTS.FS_FOOTBALL:
                        gtType = GameType.Football;
                        break;
                    case SPORTS.FS_PENALTY:
                        gtType = GameType.Penalty;
                        break;
                    case SPORTS.FS_DARTS:
                        gtType = GameType.Darts;
                        break;
                    case SPORTS.FS_CRICKET:
                        gtType = GameType.Baseball;
                        break;
                    default:
                        gtType = GameType.Soccer;
                        break;
                }

                _gameType = gtType;
                InitializeAndConnectClient(gtType);

                _client.LogMessage($"InitializeCameras({(int)tmMode}, {(int)spSport}) => True");
                // Clears any shot from a previous session so polling starts with NOEVENT.
                _lastShot = null;
                retVal = true;
            }
            catch (Exception ex)
            {
                _client?.LogMessage(ex.Message);
            }
            return retVal;
        }

        /// <summary>
        /// Unlike RestartCameras and SetTrackingMode, errors here are logged and swallowed rather
        /// than rethrown.
        /// </summary>
        public void StopCameras()
        {
            try
            {
                _client.SendStartStopTracking(false); // true = start, false = stop
                _client.LogMessage("StopCameras()");
            }
            catch (Exception ex)
            {
                _client?.LogMessage(ex.Message);
            }
        }

        public void RestartCameras()
        {
            try
            {
                // Stops before starting so tracking is re-armed; the stored shot is then cleared
                // so a shot from before the restart is not reported again.
                _client.SendStartStopTracking(false); // true = start, false = stop
                _client.SendStartStopTracking(true); // true = start, false = stop
                _lastShot = null;
                _client.LogMessage("RestartCameras()");
            }
            catch (Exception ex)
            {
                _client?.LogMessage(ex.Message);
                throw;
            }
        }

        public bool SetTrackingMode()
        {
            bool retVal = false;

            try
            {
                // Starts tracking, then clears the stored shot; errors are logged and rethrown, so
                // a normal return is always true.
                _client.SendStartStopTracking(true); // true = start, false = stop
                _lastShot = null;
                retVal = true;
                _client.LogMessage($"SetTrackingMode() => {retVal}");
            }
            catch (Exception ex)
            {
                _client?.LogMessage(ex.Message);
                throw;
            }
            return retVal;
        }

        /// <summary>
        /// Does not consume the shot: once one arrives this keeps returning SHOTINFO until
        /// InitializeCameras, RestartCameras or SetTrackingMode clears it.
        /// </summary>
        public EventTypes CheckForEvent()
        {
            EventTypes retVal = EventTypes.NOEVENT;

            try
            {
                if (_lastShot != null)
                {
                    retVal = EventTypes.SHOTINFO;
                    _client?.LogMessage($"CheckForEvent() => {(int)EventTypes.SHOTINFO}");
                }
            }
            catch (Exception ex)
            {
                _client?.LogMessage(ex.Message);
                throw;
            }
            return retVal;
        }

        /// <summary>
        /// Returns 0 while no shot is stored, even if an older speed is still cached.
        /// </summary>
        public float GetSpeed()
        {
            float retVal = 0f;

            try
            {
                if (_lastShot != null)
                {
                    retVal = _ballSpeed;
                }
            }
            catch (Exception ex)
            {
                _client?.LogMessage(ex.Message);
                throw;
            }
            _client?.LogMessage($"GetSpeed() => {retVal}");
            return retVal;
        }

        public float GetHAngle()
        {
            float retVal = 0f;

            try
            {
                if (_lastShot != null)
                {
                    retVal = _horizontalAngle;
                }
            }
            catch (Exception ex)
            {
                _client?.LogMessage(ex.Message);
                throw;
            }
            _client?.LogMessage($"GetHAngle() => {retVal}");
            return retVal;
        }

        public float GetVAngle()
        {
            float retVal = 0f;

            try
            {
                if (_lastShot != null)
                {
                    retVal = _verticalAngle;
                }
            }
            catch (Exception ex)
            {
                _client?.LogMessage(ex.Message);
                throw;
            }
            _client?.LogMessage($"GetVAngle() => {retVal}");
            return retVal;
        }

        /// <summary>
        /// Gives height in hundredths of the stored value, truncated to uint, taken from booth data
        /// if it has arrived and from the settings file otherwise. For a stored "2.5", 2.5 * 100 =
        /// 250. A missing key or an unparsable value throws after logging.
        /// </summary>
        public uint GetScreenHeight()
        {
            uint retVal = uint.MaxValue;

            try
            {
                SimBoothDataMessage data = _boothData;
                if (data == null)
                {
                    double height = double.Parse(ReadSettingFile("ImageHeight"), CultureInfo.InvariantCulture);
                    retVal = (uint)(height * 100);
                }
                else
                {
                    retVal = (uint)(data.ImageHeight * 100d);
                }
            }
            catch (Exception ex)
            {
                _client?.LogMessage(ex.Message);
                throw;
            }

            _client?.LogMessage($"GetScreenHeight() => {retVal}");
            return retVal;
        }

        /// <summary>
        /// Works like GetScreenHeight but uses the width key and field.
        /// </summary>
        public uint GetScreenWidth()
        {
            uint retVal = uint.MaxValue;

            try
            {
                SimBoothDataMessage data = _boothData;
                if (data == null)
                {
                    double width = double.Parse(ReadSettingFile("ImageWidth"), CultureInfo.InvariantCulture);
                    retVal = (uint)(width * 100);
                }
                else
                {
                    retVal = (uint)(data.ImageWidth * 100d);
                }
            }
            catch (Exception ex)
            {
                _client?.LogMessage(ex.Message);
                throw;
            }

            _client?.LogMessage($"GetScreenWidth() => {retVal}");
            return retVal;
        }

        /// <summary>
        /// Each call builds a new client and subscribes every handler before Connect, so the auth
        /// response reaches OnGeneralMessageReceived. Connect is skipped if the new client already
        /// reports itself connected.
        /// </summary>
        private void InitializeAndConnectClient(GameType gameType)
        {
            CoreClientOptions coreClientOptions = new CoreClientOptions();
            coreClientOptions.TrackingComponents = new List<TrackingSystemComponent> { TrackingSystemComponent.DualCameras };
            coreClientOptions.ClientType = ClientType.Sim;
            coreClientOptions.GameType = gameType;
            coreClientOptions.GameVersion = "0.0.0.1";
            coreClientOptions.SecretKey = "YOUR_SECRET_KEY";
            _client = new CoreClient(this, coreClientOptions);
            // The new client runs its own connect handshake.
            _initializationFinished = false;

            _client.GeneralMessageReceived += OnGeneralMessageReceived;
            _client.ResponseMessageReceived += OnResponseMessageReceived;
            _client.ShotMessageReceived += OnShotMessageReceived;
            _client.ShotUpdateMessageReceived += OnShotUpdateMessageReceived;
            _client.CameraDetectionStatusReceived += OnCameraDetectionStatusReceived;
            _client.BoothDataMessageReceived += OnBoothDataMessageReceived;
            _client.GameMessageReceived += OnGameMessageReceived;
            if (!_client.IsConnected)
            {
                _client.Connect();
            }
        }

        private GameType SportToGameType(SPORTS sport)
        {
            return sport switch
            {
                SPORTS.FS_GOLF => GameType.Golf,
                SPORTS.FS_BASEBALL => GameType.Baseball,
                SPORTS.FS_SOCCER => GameType.Soccer,
                SPORTS.FS_FOOTBALL => GameType.Football,
                SPORTS.FS_PENALTY => GameType.Penalty,
                SPORTS.FS_DARTS => GameType.Darts,
                SPORTS.FS_CRICKET => GameType.Baseball,
                _ => GameType.Soccer,
            };
        }

        /// <summary>
        /// Scans lines instead of parsing JSON: the first line whose text before its first colon
        /// contains the key wins, and the text between the first and second colon is returned with
        /// spaces and commas trimmed. For example, "ImageHeight": 2.5, gives 2.5. Throws
        /// ApplicationException if no line matches, and a matching line with no colon throws when
        /// indexed.
        /// </summary>
        private string ReadSettingFile(string key)
        {
            string[] lines = File.ReadAllLines("C:\\ProgramData\\Northwind Sports\\Sim Settings\\fsToolBoxSavedData.json");

            for (int i = 0; i < lines.Length; i++)
            {
                string[] data = lines[i].Split(':');
                if (data[0].Contains(key))
                {
                    return data[1].Trim(' ', ',');
                }
            }

            throw new ApplicationException("Value not found!");
        }

        private void OnResponseMessageReceived(object sender, ReceivedGeneralMessageEventArgs e)
        {
            _client.LogMessage($"OnResponseMessageReceived: {e}");
        }

        private void OnGeneralMessageReceived(object sender, ReceivedGeneralMessageEventArgs e)
        {
            _client.LogMessage($"OnGeneralMessageReceived: {e.Time}, {e.Type}, {e.Command}, {e.Message}");
            // The handshake runs only once per client. Only an authresponse whose message is
            // "connected" booth data, optionally turns the light off, starts tracking, and sets
            // the flag. Any later general message is only logged.
            if (!_initializationFinished)
            {
                // Type and message are compared lower-cased, so the match ignores case.
                if (e.Type.ToLower() == "authresponse")
                {
                    if (e.Message.ToLower() == "connected")
                    {
                        _client.RequestBoothDataMessage();
                        // Every game type except Soccer gets the light-off message.
                        if (_gameType != GameType.Soccer)
                        {
                            _client.SendGeneralMessage(new StandardMessage("ion3light", "off"));
                        }

                        _client.SendStartStopTracking(true);
                        // Set last, so if any send throws the flag stays false and a later
                        // matching auth response runs these steps again.
                        _initializationFinished = true;
                    }
                }
            }
        }

        /// <summary>
        /// Stores the shot and caches its speed and angles for GetSpeed, GetHAngle and GetVAngle.
        /// </summary>
        private void OnShotMessageReceived(object sender, ReceivedShotMessageEventArgs e)
        {
            _client.LogMessage($"OnShotMessageReceived: {e}");
            _ballSpeed = e.Shot.Speed;
            _horizontalAngle = e.Shot.HorizontalAngle;
            _verticalAngle = e.Shot.VerticalAngle;
            _lastShot = e.Shot;
        }

        private void OnShotUpdateMessageReceived(object sender, ReceivedShotMessageEventArgs e)
        {
            _client.LogMessage($"OnShotUpdateMessageReceived: {e}");
        }

        private void OnCameraDetectionStatusReceived(object sender, ReceivedCameraDetectionStatusEventArgs e)
        {
            _client.LogMessage($"OnCameraDetectionStatusReceived: {e}");
        }

        /// <summary>
        /// Replaces any earlier booth data; from then on the screen size getters use it instead of
        /// the settings file.
        /// </summary>
        private void OnBoothDataMessageReceived(object sender, ReceivedBoothDataEventArgs e)
        {
            _client.LogMessage($"OnBoothDataMessageReceived: {e}");
            _boothData = e.BoothData;
        }

        private void OnGameMessageReceived(object sender, ReceivedGeneralMessageEventArgs e)
        {
            _client.LogMessage($"OnGameMessageReceived: {e}");
        }
    }

}
