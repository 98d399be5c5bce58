// Stand-in for COM activation, which these machines lack (no ole32): it creates OLXLib's control classes
// over a managed ViewControl, so that their extern members reach it, and gives the view control the
// connection point that its events are advised on. Each class registers a creation callback that hands
// the runtime the object to wrap.
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace OLXLib.Stubs
{
    public class StandInViewCtl : ViewCtlClass, IConnectionPointContainer
    {
        private const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);

        [ThreadStatic] private static ViewControl creating;

        static StandInViewCtl()
        {
            ExtensibleClassFactory.RegisterObjectCreationCallback(outer => Marshal.GetIUnknownForObject(creating));
        }

        private readonly ViewControl control;

        private StandInViewCtl(ViewControl control)
        {
            this.control = control;
        }

        /// <summary>
        /// What new ViewCtl() gives where COM is at hand, with the control behind it.
        /// </summary>
        public static ViewCtl Create(ViewControl control)
        {
            creating = control;
            return new StandInViewCtl(control);
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(ViewCtlEvents).GUID)
            {
                throw new COMException("No connection point for " + riid, CONNECT_E_NOCONNECTION);
            }
            control.ConnectionPointsFound++;
            ppCP = new StandInConnectionPoint(control);
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
    }

    public class StandInObjectModelCtl : ObjectModelCtlClass
    {
        [ThreadStatic] private static ViewControl creating;

        // The control's IUnknown already stands for a StandInViewCtl, so another of its interfaces is handed on.
        static StandInObjectModelCtl()
        {
            ExtensibleClassFactory.RegisterObjectCreationCallback(
                outer => Marshal.GetComInterfaceForObject(creating, typeof(IObjectModelAccess)));
        }

        /// <summary>
        /// What new ObjectModelCtl() gives where COM is at hand, with the control behind it.
        /// </summary>
        public static ObjectModelCtl Create(ViewControl control)
        {
            creating = control;
            return new StandInObjectModelCtl();
        }
    }

    /// <summary>
    /// A COM class of the stub's own, so that the connection point is a COM object that can be released.
    /// </summary>
    [ComImport, Guid("5D3B7A52-8C1E-4F0B-9A61-2E7C4B9D0F13")]
    public class StandInComObject
    {
    }

    public class StandInConnectionPoint : StandInComObject, IConnectionPoint
    {
        static StandInConnectionPoint()
        {
            ExtensibleClassFactory.RegisterObjectCreationCallback(outer => Marshal.GetIUnknownForObject(new object()));
        }

        private readonly ViewControl control;

        internal StandInConnectionPoint(ViewControl control)
        {
            this.control = control;
        }

        public void Advise(object pUnkSink, out int pdwCookie) => pdwCookie = control.Advise(pUnkSink);

        public void Unadvise(int dwCookie) => control.Unadvise(dwCookie);

        public void GetConnectionInterface(out Guid pIID) => throw new NotSupportedException();

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotSupportedException();

        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();
    }
}
