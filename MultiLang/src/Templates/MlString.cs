// ml.ml_string(ID, text): the text of string ID in the current UI culture, from the resources the
// Multi-Language add-in exports to MultiLang.ResX and MultiLang.<culture>.ResX (key = string ID);
// the given text when there is none.
using System.Resources;

namespace MultiLang
{
    public class ml
    {
        static ResourceManager ResMgr = MakeResourceManager();

        static ResourceManager MakeResourceManager()
        {
            System.Reflection.Assembly asm = typeof(ml).Assembly;
            foreach (string name in asm.GetManifestResourceNames())
            {
                string baseName = name.Substring(0, name.LastIndexOf('.'));
                if (baseName.EndsWith('.' + typeof(ml).Namespace))
                    return new ResourceManager(baseName, asm);
            }
            return null;
        }

        public static string ml_string(int StringID, string Text)
        {
            string s = null;
            if (ResMgr != null)
                try { s = ResMgr.GetString(StringID.ToString()); }
                catch (MissingManifestResourceException) { }
            return s == null ? Text : s;
        }
    }
}
