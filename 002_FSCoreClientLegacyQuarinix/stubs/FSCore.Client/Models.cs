// Stand-in for the FSCore client SDK, which no registry serves: only the members that the wrapper
// uses. See CoreService.cs for the stand-in of the core service and its cameras.
namespace FSCore.Core.Models
{
    public enum GameType
    {
        Golf,
        Baseball,
        Soccer,
        Football,
        Penalty,
        Darts
    }

    public enum ClientType
    {
        Sim
    }

    public enum TrackingSystemComponent
    {
        DualCameras
    }
}
