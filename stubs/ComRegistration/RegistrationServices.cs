// Stands in for System.Runtime.InteropServices.RegistrationServices (RegisterAssembly, UnregisterAssembly),
// which Mono does not implement: writes and removes the COM registration of the assembly's COM-visible
// classes in Mono's registry. Namespace RegMultiLang, so RegMultiLang's own calls bind to it.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
using System.Text;
using Microsoft.Win32;

namespace RegMultiLang
{
    public class RegistrationServices
    {
        public bool RegisterAssembly(Assembly assembly, AssemblyRegistrationFlags flags)
        {
            Type[] types = ComTypes(assembly);
            foreach (Type t in types)
            {
                string clsid = ClsId(t), progId = Marshal.GenerateProgIdForType(t);
                using (RegistryKey k = Registry.ClassesRoot.CreateSubKey(@"CLSID\" + clsid))
                {
                    k.SetValue("", t.FullName);
                    using (RegistryKey s = k.CreateSubKey("InprocServer32"))
                    {
                        s.SetValue("", "mscoree.dll");
                        s.SetValue("ThreadingModel", "Both");
                        s.SetValue("Class", t.FullName);
                        s.SetValue("Assembly", assembly.FullName);
                        s.SetValue("RuntimeVersion", assembly.ImageRuntimeVersion);
                        if ((flags & AssemblyRegistrationFlags.SetCodeBase) != 0) s.SetValue("CodeBase", assembly.CodeBase);
                    }
                    if (progId != "") using (RegistryKey p = k.CreateSubKey("ProgId")) p.SetValue("", progId);
                }
                if (progId == "") continue;
                using (RegistryKey k = Registry.ClassesRoot.CreateSubKey(progId))
                {
                    k.SetValue("", t.FullName);
                    using (RegistryKey c = k.CreateSubKey("CLSID")) c.SetValue("", clsid);
                }
            }
            return types.Length > 0;
        }

        public bool UnregisterAssembly(Assembly assembly)
        {
            Type[] types = ComTypes(assembly);
            foreach (Type t in types)
            {
                string progId = Marshal.GenerateProgIdForType(t);
                Registry.ClassesRoot.DeleteSubKeyTree(@"CLSID\" + ClsId(t), false);
                if (progId != "") Registry.ClassesRoot.DeleteSubKeyTree(progId, false);
            }
            return types.Length > 0;
        }

        // Public, creatable, non-generic classes that are COM-visible (type attribute, else assembly attribute, else visible).
        static Type[] ComTypes(Assembly a)
        {
            var asmVisible = (ComVisibleAttribute)Attribute.GetCustomAttribute(a, typeof(ComVisibleAttribute));
            return a.GetExportedTypes().Where(t => t.IsClass && !t.IsAbstract && !t.IsGenericTypeDefinition && !t.IsImport
                && t.GetConstructor(Type.EmptyTypes) != null
                && ((ComVisibleAttribute)Attribute.GetCustomAttribute(t, typeof(ComVisibleAttribute), false) ?? asmVisible)?.Value != false).ToArray();
        }

        static readonly byte[] GuidNamespace = { 0x69, 0xf9, 0xcb, 0xc9, 0xda, 0x05, 0x11, 0xd1, 0x94, 0x08, 0x00, 0x00, 0xf8, 0x08, 0x34, 0x60 };

        // [Guid] or, where absent, the name-based GUID the CLR derives (Mono's Type.GUID is empty there):
        // MD5 over a namespace, the type and assembly names, the version and the public key.
        static string ClsId(Type t)
        {
            var attr = (GuidAttribute)Attribute.GetCustomAttribute(t, typeof(GuidAttribute), false);
            Guid g;
            if (attr != null) g = new Guid(attr.Value);
            else
            {
                AssemblyName n = t.Assembly.GetName();
                Version v = n.Version;
                var b = new List<byte>(GuidNamespace);
                b.AddRange(Encoding.Unicode.GetBytes(t.FullName + n.Name.ToLowerInvariant().Replace('.', '_').Replace(' ', '_')));
                b.AddRange(Encoding.ASCII.GetBytes("TypeLib"));
                foreach (int x in v.Minor != 0 ? new[] { v.Major, v.Major, v.Build, v.Revision, v.Minor } : new[] { v.Major, v.Major, v.Build, v.Revision })
                    b.AddRange(BitConverter.GetBytes((ushort)x));
                b.AddRange(n.GetPublicKey() ?? new byte[0]);
                if (b.Count % 2 == 1) b.Add(0);
                byte[] h = MD5.Create().ComputeHash(b.ToArray());
                h[6] = (byte)(h[6] & 0x0F | 0x30);
                h[8] = (byte)(h[8] & 0x3F | 0x80);
                g = new Guid(h[0] << 24 | h[1] << 16 | h[2] << 8 | h[3], (short)(h[4] << 8 | h[5]), (short)(h[6] << 8 | h[7]), h.Skip(8).Take(8).ToArray());
            }
            return g.ToString("B").ToUpperInvariant();
        }
    }
}
