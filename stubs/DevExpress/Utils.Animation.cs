// Stands in for the DevExpress WinForms controls (DevExpress.Utils.Animation: page transitions). The
// animations are not played: a control shows its end state at once.
using System;
using System.Windows.Forms;

namespace DevExpress.Utils.Animation
{
    public enum SlideFadeTransitionDirection { Default = 0, Left, Right, Up, Down }
    public enum EasingMode { EaseIn = 0, EaseOut, EaseInOut }

    public interface ITransitionAnimator { }
    public interface IEasingFunction { }

    /// <summary>The kind of a transition and its settings.</summary>
    public abstract class BaseTransition : ITransitionAnimator
    {
        public TransitionParameters Parameters { get; } = new TransitionParameters();
        public IEasingFunction EasingFunction { get; set; }
    }
    public class TransitionParameters
    {
        public int FrameCount { get; set; } = 1000;
        public int FrameInterval { get; set; } = 10000;
        public bool Background { get; set; }
        public SlideFadeTransitionDirection EffectOptions { get; set; }
    }
    public class SlideFadeTransition : BaseTransition { }

    /// <summary>A transition of one control (the control shows its end state at once).</summary>
    public class Transition
    {
        public Control Control { get; set; }
        public BaseTransition TransitionType { get; set; }
        public bool ShowWaitingIndicator { get; set; }
        public DefaultBoolean WaitingIndicatorProperties { get; set; }
        public EasingMode EasingMode { get; set; }
        public int LineWaitingIndicatorProperties { get; set; }
    }
    /// <summary>A control's own transition settings (e.g. a tab control's page change).</summary>
    public class ControlTransition : Transition
    {
        public DefaultBoolean AllowTransition { get; set; }
    }
}
