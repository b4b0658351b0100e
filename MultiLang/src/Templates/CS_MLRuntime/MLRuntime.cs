// Tells every form and control that the UI language has changed (after Thread.CurrentUICulture
// was set), so each re-reads its texts in ml_UpdateControls.
namespace MLRuntime
{
    public class MLRuntime
    {
        public delegate void LanguageChangedDelegate();
        public static event LanguageChangedDelegate LanguageChanged;

        public static void BroadcastLanguageChanged()
        {
            if (LanguageChanged != null) LanguageChanged();
        }
    }
}
