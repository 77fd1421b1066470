/*
 * Presents a static camera and launch-monitor interface in which each call either forwards to the
 * shared FSCoreClientWrapper.Instance singleton or returns a fixed value. Camera lifecycle calls
 * (initialize, stop, restart, tracking mode), ball speed and angles, screen size and event polling
 * go through the wrapper, so any state they see lives in that one instance. The remaining getters
 * and setters touch nothing and return zero, false or Ready, so callers receive no spin, club,
 * alignment or raw data here.
 */
using System.Runtime.InteropServices;
using FSCoreClientLegacyQuarinix;

internal static class CameraModule
{
    /// <summary>
    /// Marshals the boolean result as a single byte, 0 or 1, whenever this method crosses an
    /// interop boundary.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool InitializeCameras(TRACK_MODES tmMode, SPORTS spSport)
    {
        // The tracking mode and sport are passed through unchanged, and the wrapper's result
        // becomes this method's result.
        return FSCoreClientWrapper.Instance.InitializeCameras(tmMode, spSport);
    }

    internal static void SetGame(GAME game)
    {
    }

    internal static unsafe void SetGameSettingsPath(sbyte* sPath)
    {
    }

    internal static void StopCameras()
    {
        FSCoreClientWrapper.Instance.StopCameras();
    }

    internal static void RestartCameras()
    {
        FSCoreClientWrapper.Instance.RestartCameras();
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool SetTrackingMode()
    {
        return FSCoreClientWrapper.Instance.SetTrackingMode();
    }

    internal static CamState GetCameraState()
    {
        // Reports Ready without asking the wrapper, so the answer is the same before
        // InitializeCameras and after StopCameras.
        return CamState.Ready;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool GetErrorMessage(sbyte* sMessage)
    {
        // The buffer behind sMessage is not written, and false is the only result.
        return false;
    }

    internal static void ClearBuffer()
    {
    }

    internal static float GetSpeed()
    {
        return FSCoreClientWrapper.Instance.GetSpeed();
    }

    internal static float GetHAngle()
    {
        return FSCoreClientWrapper.Instance.GetHAngle();
    }

    internal static float GetVAngle()
    {
        return FSCoreClientWrapper.Instance.GetVAngle();
    }

    internal static int GetSideSpin()
    {
        return 0;
    }

    internal static int GetBackSpin()
    {
        return 0;
    }

    internal static float GetSpinAxis()
    {
        return 0f;
    }

    internal static int GetSpinMagnitude()
    {
        return 0;
    }

    /// <summary>
    /// The flag is marshaled as a one-byte boolean and then not read.
    /// </summary>
    internal static void SetPuttMode([MarshalAs(UnmanagedType.U1)] bool bEnabled)
    {
    }

    internal static uint GetScreenHeight()
    {
        return FSCoreClientWrapper.Instance.GetScreenHeight();
    }

    internal static uint GetScreenWidth()
    {
        return FSCoreClientWrapper.Instance.GetScreenWidth();
    }

    internal static int GetP1Alignment()
    {
        return 0;
    }

    internal static int GetP2Alignment()
    {
        return 0;
    }

    internal static void SetPlayerProfile(PLAYERPROFILETYPE pptProfile, uint dwValue)
    {
    }

    internal static double CalcAngle2(byte uCam, double dPixel)
    {
        return 0d;
    }

    internal static float GetSize(uint unCamera)
    {
        return 0f;
    }

    internal static int GetLoc(int val)
    {
        return 0;
    }

    internal static int GetP1Size()
    {
        return 0;
    }

    internal static int GetP2Size()
    {
        return 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool GetRaw(uint unCam, sbyte* sString)
    {
        return false;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool GetVal(uint unCam, sbyte* sString)
    {
        return false;
    }

    internal static float GetClubHeadAngle()
    {
        return 0f;
    }

    internal static float GetClubPathAngle()
    {
        return 0f;
    }

    internal static float GetClubHeadSpeed()
    {
        return 0f;
    }

    internal static EventTypes CheckForEvent()
    {
        // Each call polls the wrapper afresh, while CheckForClubEvent below always returns 0.
        return FSCoreClientWrapper.Instance.CheckForEvent();
    }

    internal static uint CheckForClubEvent()
    {
        return 0u;
    }
}
