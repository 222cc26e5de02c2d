// Stand-in for what COM does on Windows for an ActiveX control on a form: there is no COM here,
// and Mono's AxHost can neither create the control nor be shown or hidden as a window. For each
// AxHost it creates the stand-in control (in this library) whose Guid is the wrapper's CLSID,
// hands it to the AxHost, lets the wrapper attach it and build its events sink, and connects that
// sink to the stand-in in place of the connection point.
using System;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace OposDevices
{
    public static class ActiveXSite
    {
        private const BindingFlags Private = BindingFlags.Instance | BindingFlags.NonPublic;

        /// <summary>Connects every AxHost on the form and takes it out of the form's Controls.</summary>
        public static void Connect(Control form)
        {
            foreach (AxHost host in form.Controls.OfType<AxHost>().ToList())
            {
                Connect(host);
                form.Controls.Remove(host);
            }
        }

        public static void Connect(AxHost host)
        {
            Guid clsid = new Guid(((AxHost.ClsidAttribute)Attribute.GetCustomAttribute(host.GetType(), typeof(AxHost.ClsidAttribute))).Value);
            Type type = typeof(OposDevice).Assembly.GetTypes().Single(t => t.IsDefined(typeof(System.Runtime.InteropServices.GuidAttribute), false) && t.GUID == clsid);
            OposDevice control = (OposDevice)Activator.CreateInstance(type);

            typeof(AxHost).GetField("instance", Private).SetValue(host, control);
            host.GetType().GetMethod("AttachInterfaces", Private).Invoke(host, null);
            // A wrapper without events keeps AxHost's own CreateSink, which throws under Mono.
            MethodInfo createSink = host.GetType().GetMethod("CreateSink", Private);
            if (createSink.DeclaringType == typeof(AxHost)) return;
            createSink.Invoke(host, null);
            control.Sink = host.GetType().GetField("eventMulticaster", Private).GetValue(host);
        }
    }
}
