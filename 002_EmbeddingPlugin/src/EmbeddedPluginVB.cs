using System;
using System.IO;
using System.Windows.Forms;

namespace EmbeddingPlugin
{
    /// <summary>
    /// The main window: one toolbar button per plugin of the plugins folder, and their output below.
    /// </summary>
    internal class EmbeddedPluginVB : Form
    {
        public EmbeddedPluginVB()
        {
            var toolStrip = new ToolStrip();
            var output = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Vertical, Dock = DockStyle.Fill };
            Controls.Add(output);
            Controls.Add(toolStrip);
            Text = "Embedding Plugin";
            var engine = new Engine(output, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "plugins"));
            for (int i = 0; i < engine.Plugins.Count; i++)
            {
                var button = new ToolStripButton(engine.Plugins[i].Name);
                toolStrip.Items.Add(button);
                new ButtonHandler(engine, i, button);
            }
        }
    }
}
