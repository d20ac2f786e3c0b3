// Stand-in support: Mono's AxHost never creates the ActiveX control, and several of its Control
// members throw NotImplementedException. ChartHost is the AxHost the chart wrappers derive from
// here; it answers those members the way a plain Control does, so that a wrapper shows on a
// form, scales with it and takes focus and keys while its stand-in draws the chart.
using System;
using System.Drawing;
using System.Reflection;
using System.Reflection.Emit;
using System.Windows.Forms;

namespace OlectraChartStandIn
{
    /// <summary>
    /// Each override calls Control's own method through a DynamicMethod built once per member, so
    /// handle creation, messages, focus, keys and scaling work as for a plain Control and not as
    /// AxHost's.
    /// </summary>
    public class ChartHost : AxHost
    {
        private delegate bool MessageHandler(Control control, ref Message msg);
        private delegate void MessageProcedure(Control control, ref Message msg);

        private static readonly Action<Control> createHandle = ControlMember<Action<Control>>("CreateHandle");
        private static readonly MessageProcedure wndProc = ControlMember<MessageProcedure>("WndProc", typeof(Message).MakeByRefType());
        private static readonly Action<Control, EventArgs> onHandleCreated = ControlMember<Action<Control, EventArgs>>("OnHandleCreated", typeof(EventArgs));
        private static readonly Action<Control, EventArgs> onLostFocus = ControlMember<Action<Control, EventArgs>>("OnLostFocus", typeof(EventArgs));
        private static readonly Action<Control, bool> setVisibleCore = ControlMember<Action<Control, bool>>("SetVisibleCore", typeof(bool));
        private static readonly Func<Control, char, bool> isInputChar = ControlMember<Func<Control, char, bool>>("IsInputChar", typeof(char));
        private static readonly Func<Control, char, bool> processMnemonic = ControlMember<Func<Control, char, bool>>("ProcessMnemonic", typeof(char));
        private static readonly MessageHandler preProcessMessage = ControlMember<MessageHandler>("PreProcessMessage", typeof(Message).MakeByRefType());
        private static readonly Func<Control, Rectangle, SizeF, BoundsSpecified, Rectangle> getScaledBounds =
            ControlMember<Func<Control, Rectangle, SizeF, BoundsSpecified, Rectangle>>("GetScaledBounds", typeof(Rectangle), typeof(SizeF), typeof(BoundsSpecified));

        private ContainerControl containingControl;

        public ChartHost(string clsid) : base(clsid)
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
        }

        /// <summary>
        /// Gives only what was set, null before that, unlike AxHost, which searches the parents for
        /// a container.
        /// </summary>
        public new ContainerControl ContainingControl
        {
            get { return containingControl; }
            set { containingControl = value; }
        }

        /// <summary>
        /// Makes a plain window with no ActiveX control in it, where AxHost creates the control
        /// here.
        /// </summary>
        protected override void CreateHandle() { createHandle(this); }

        protected override void WndProc(ref Message m) { wndProc(this, ref m); }

        protected override void OnHandleCreated(EventArgs e) { onHandleCreated(this, e); }

        protected override void OnLostFocus(EventArgs e) { onLostFocus(this, e); }

        protected override void SetVisibleCore(bool value) { setVisibleCore(this, value); }

        protected override bool IsInputChar(char charCode) { return isInputChar(this, charCode); }

        protected override bool ProcessMnemonic(char charCode) { return processMnemonic(this, charCode); }

        public override bool PreProcessMessage(ref Message msg) { return preProcessMessage(this, ref msg); }

        protected override Rectangle GetScaledBounds(Rectangle bounds, SizeF factor, BoundsSpecified specified)
        {
            return getScaledBounds(this, bounds, factor, specified);
        }

        // A delegate that calls Control's own implementation of a member, passing over AxHost's.
        private static T ControlMember<T>(string name, params Type[] parameters) where T : class
        {
            MethodInfo method = typeof(Control).GetMethod(name, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, parameters, null);
            Type[] types = new Type[parameters.Length + 1];
            types[0] = typeof(Control);
            parameters.CopyTo(types, 1);
            DynamicMethod call = new DynamicMethod(name, method.ReturnType, types, typeof(ChartHost), true);
            ILGenerator il = call.GetILGenerator();
            for (short i = 0; i < types.Length; i++)
                il.Emit(OpCodes.Ldarg, i);
            il.Emit(OpCodes.Call, method);
            il.Emit(OpCodes.Ret);
            return call.CreateDelegate(typeof(T)) as T;
        }
    }
}
