namespace Plugins
{
    /// <summary>
    /// What a plugin class in a .py file derives from: its Name labels its toolbar button, and Execute runs on a click.
    /// </summary>
    public abstract class Plugin
    {
        public abstract string Name { get; }

        public abstract void Execute();
    }
}
