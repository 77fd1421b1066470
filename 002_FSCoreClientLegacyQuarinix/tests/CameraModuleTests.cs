using System;
using System.IO;
using System.Reflection;
using FSCore.Client;
using FSCore.Client.Messaging;
using FSCore.Core.Models;
using FSCoreClientLegacyQuarinix;
using Xunit;

/// <summary>
/// The jobs of CameraModule, as a game calls them, against the core-service stand-in. Each test
/// starts with a new service and a wrapper that holds no booth data from an earlier test.
/// </summary>
public class CameraModuleTests
{
    public CameraModuleTests()
    {
        CoreService.Reset();
        // Clears the private _boothData field of the wrapper singleton through reflection; if that
        // field is renamed, GetField returns null and every test fails here with a
        // NullReferenceException.
        typeof(FSCoreClientWrapper).GetField("_boothData", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(FSCoreClientWrapper.Instance, null);
    }

    /// <summary>
    /// These values are exact in binary float, so the exact equality checks survive the cast into
    /// ShotMessage's float properties.
    /// </summary>
    private static ShotMessage Shot() => new ShotMessage { Speed = 42.5f, HorizontalAngle = -3.25f, VerticalAngle = 12.5f };

    [Theory]
    [InlineData(SPORTS.FS_GOLF, true)]
    [InlineData(SPORTS.FS_SOCCER, false)]
    public void InitializeRunsTheHandshake(SPORTS sport, bool lightOff)
    {
        Assert.True(CameraModule.InitializeCameras(TRACK_MODES.SINGLE, sport));
        Assert.Equal(1, CoreService.BoothDataRequests);
        // Golf sends an ion3light off general message during initialization and soccer sends none.
        Assert.Equal(lightOff, CoreService.GeneralMessages.Exists(m => m.Command == "ion3light" && m.Message == "off"));
        Assert.Equal(new[] { true }, CoreService.TrackingCommands);
        // A second initialization runs the handshake again rather than skipping it, adding one
        // more booth-data request and one more start.
        Assert.True(CameraModule.InitializeCameras(TRACK_MODES.SINGLE, sport));
        Assert.Equal(2, CoreService.BoothDataRequests);
        Assert.Equal(new[] { true, true }, CoreService.TrackingCommands);
    }

    [Fact]
    public void ShotIsReported()
    {
        CameraModule.InitializeCameras(TRACK_MODES.SINGLE, SPORTS.FS_GOLF);
        Assert.Equal(EventTypes.NOEVENT, CameraModule.CheckForEvent());
        Assert.Equal(0f, CameraModule.GetSpeed());
        // The shot reaches the client only because initialization started tracking;
        // CoreService.Shoot drops shots while Tracking is false.
        CoreService.Shoot(Shot());
        Assert.Equal(EventTypes.SHOTINFO, CameraModule.CheckForEvent());
        Assert.Equal(new[] { 42.5f, -3.25f, 12.5f }, new[] { CameraModule.GetSpeed(), CameraModule.GetHAngle(), CameraModule.GetVAngle() });
        Assert.Equal(new[] { 0, 0, 0 }, new[] { CameraModule.GetSideSpin(), CameraModule.GetBackSpin(), CameraModule.GetSpinMagnitude() });
    }

    [Fact]
    public void StopRestartAndSetTrackingReachTheCoreAndRestartClearsTheShot()
    {
        CameraModule.InitializeCameras(TRACK_MODES.DOUBLE, SPORTS.FS_BASEBALL);
        CameraModule.StopCameras();
        CoreService.Shoot(Shot());
        Assert.Equal(EventTypes.NOEVENT, CameraModule.CheckForEvent());
        CameraModule.RestartCameras();
        CoreService.Shoot(Shot());
        CameraModule.RestartCameras();
        Assert.Equal(EventTypes.NOEVENT, CameraModule.CheckForEvent());
        Assert.True(CameraModule.SetTrackingMode());
        // Trace: initialize gives true, stop gives false, each restart gives false then true, and
        // SetTrackingMode gives true.
        Assert.Equal(new[] { true, false, false, true, false, true, true }, CoreService.TrackingCommands);
    }

    [Fact]
    public void ScreenSizeComesFromTheBoothDataTruncatedAfterTimes100()
    {
        CoreService.BoothData = new SimBoothDataMessage { ImageWidth = 4.5, ImageHeight = 2.345 };
        CameraModule.InitializeCameras(TRACK_MODES.SINGLE, SPORTS.FS_GOLF);
        // Screen size is each dimension times 100, truncated: 4.5 gives 450, and 2.345 gives about
        // 234.5, truncated to 234.
        Assert.Equal(new[] { 450u, 234u }, new[] { CameraModule.GetScreenWidth(), CameraModule.GetScreenHeight() });
    }

    [Fact]
    public void ScreenSizeComesFromTheSettingsFileAndAMissingKeyThrows()
    {
        string folder = Directory.CreateTempSubdirectory().FullName, previous = Directory.GetCurrentDirectory();
        Directory.SetCurrentDirectory(folder);
        try
        {
            // The settings file holds ImageWidth only, so width is 5.25 × 100 = 525 and asking for
            // the absent height throws.
            File.WriteAllText("C:\\ProgramData\\Northwind Sports\\Sim Settings\\fsToolBoxSavedData.json", "{\n  \"ImageWidth\": 5.25,\n}\n");
            CameraModule.InitializeCameras(TRACK_MODES.SINGLE, SPORTS.FS_GOLF);
            Assert.Equal(525u, CameraModule.GetScreenWidth());
            Assert.Throws<ApplicationException>(() => CameraModule.GetScreenHeight());
        }
        finally
        {
            // Restores the working directory so later tests do not run inside the temporary
            // folder.
            Directory.SetCurrentDirectory(previous);
        }
    }

    [Theory]
    [InlineData(SPORTS.FS_CRICKET, GameType.Baseball)]
    [InlineData((SPORTS)99, GameType.Soccer)]
    public void SportMapsToItsGameType(SPORTS sport, GameType gameType)
    {
        CameraModule.InitializeCameras(TRACK_MODES.SINGLE, sport);
        Assert.Equal(gameType, CoreService.GameType);
    }
}
