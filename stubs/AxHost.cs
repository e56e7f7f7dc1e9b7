// Stand-in for System.Windows.Forms.AxHost's ActiveX side, which Mono does not implement: a plain
// Control that finds the control's class by its clsid instead of through COM, attaches it at
// EndInit and connects the event sink through the class's own connection points.
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace Stubs
{
    public abstract class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;
        private object instance;
        private AboutBoxDelegate aboutBoxDelegate;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        /// <summary>Mono's AxHost keeps its own AboutBoxDelegate protected, out of a plain Control's reach.</summary>
        public delegate void AboutBoxDelegate();

        protected void SetAboutBoxDelegate(AboutBoxDelegate d)
        {
            aboutBoxDelegate = d;
        }

        /// <summary>The control's object: an instance of the loaded class whose Guid is the clsid, or null.</summary>
        public object GetOcx()
        {
            if (instance == null)
            {
                foreach (var assembly in AppDomain.CurrentDomain.GetAssemblies())
                {
                    Type[] types;
                    try { types = assembly.GetTypes(); }
                    catch (System.Reflection.ReflectionTypeLoadException) { continue; }
                    foreach (var type in types)
                    {
                        if (type.IsClass && !type.IsAbstract && type.IsDefined(typeof(GuidAttribute), false) && type.GUID == clsid)
                        {
                            instance = Activator.CreateInstance(type);
                            return instance;
                        }
                    }
                }
            }
            return instance;
        }

        protected virtual void AttachInterfaces() { }

        protected virtual void CreateSink() { }

        protected virtual void DetachSink() { }

        public void BeginInit() { }

        public void EndInit()
        {
            AttachInterfaces();
            CreateSink();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) DetachSink();
            base.Dispose(disposing);
        }

        /// <summary>Connects a sink to the source's connection point for one event interface.</summary>
        public class ConnectionPointCookie
        {
            private UCOMIConnectionPoint connectionPoint;
            private readonly int cookie;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                Guid iid = eventInterface.GUID;
                ((UCOMIConnectionPointContainer)source).FindConnectionPoint(ref iid, out connectionPoint);
                connectionPoint.Advise(sink, out cookie);
            }

            public void Disconnect()
            {
                if (connectionPoint == null) return;
                connectionPoint.Unadvise(cookie);
                connectionPoint = null;
            }
        }
    }
}
