// Stand-in for the PopupControl library: the animation kinds a Popup can be given.
namespace PopupControl
{
    /// <summary>
    /// How a popup appears or disappears. The stand-in keeps the setting but always shows and
    /// hides at once.
    /// </summary>
    public enum PopupAnimations
    {
        None = 0,
        Blend = 1
    }
}
