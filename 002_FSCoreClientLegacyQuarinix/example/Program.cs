// The host's part: calls CameraModule as a game would, with the cameras of the core-service stand-in.
// Usage: Example [--booth WIDTH HEIGHT] MODE SPORT [SPEED HANGLE VANGLE]...
// e.g.   Example --booth 4.5 3.2 SINGLE FS_GOLF 42.5 -3.1 12.4
using System;
using System.Globalization;
using FSCore.Client;
using FSCore.Client.Messaging;

int next = 0;
if (args.Length > 2 && args[0] == "--booth")
{
    CoreService.BoothData = new SimBoothDataMessage { ImageWidth = Number(args[1]), ImageHeight = Number(args[2]) };
    next = 3;
}
if (args.Length < next + 2 || (args.Length - next - 2) % 3 != 0)
{
    Console.Error.WriteLine("usage: Example [--booth WIDTH HEIGHT] MODE SPORT [SPEED HANGLE VANGLE]...");
    return 2;
}

var mode = Enum.Parse<TRACK_MODES>(args[next], true);
var sport = Enum.Parse<SPORTS>(args[next + 1], true);
if (!CameraModule.InitializeCameras(mode, sport))
{
    Console.Error.WriteLine("InitializeCameras failed");
    return 1;
}
for (int i = next + 2; i < args.Length; i += 3)
{
    CoreService.Shoot(new ShotMessage { Speed = (float)Number(args[i]), HorizontalAngle = (float)Number(args[i + 1]), VerticalAngle = (float)Number(args[i + 2]) });
    if (CameraModule.CheckForEvent() == EventTypes.SHOTINFO)
    {
        Console.WriteLine(FormattableString.Invariant($"shot: speed {CameraModule.GetSpeed()}, horizontal angle {CameraModule.GetHAngle()}, vertical angle {CameraModule.GetVAngle()}"));
    }
}
Console.WriteLine($"screen: {CameraModule.GetScreenWidth()} x {CameraModule.GetScreenHeight()}");
CameraModule.StopCameras();
return 0;

static double Number(string text) => double.Parse(text, CultureInfo.InvariantCulture);
