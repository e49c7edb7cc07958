/*
 * Lazily creates one application and one computer on first access, and keeps one main form that is
 * rebuilt once the earlier one is disposed. Each rebuild also loads the plugins folder again.
 */
namespace EmbeddingPlugin.My
{
    /// <summary>
    /// The program's one application, computer and main form.
    /// </summary>
    internal static class MyProject
    {
        private static MyApplication _application;
        private static MyComputer _computer;

        internal static MyApplication Application => _application ?? (_application = new MyApplication());

        internal static MyComputer Computer => _computer ?? (_computer = new MyComputer());

        internal static class Forms
        {
            private static EmbeddedPluginVB _embeddedPluginVB;

            internal static EmbeddedPluginVB EmbeddedPluginVB
            {
                get
                {
                    // A closed form is disposed, so the next access builds a new window instead of
                    // returning the dead one.
                    if (_embeddedPluginVB == null || _embeddedPluginVB.IsDisposed)
                        _embeddedPluginVB = new EmbeddedPluginVB();
                    return _embeddedPluginVB;
                }
            }
        }
    }
}
