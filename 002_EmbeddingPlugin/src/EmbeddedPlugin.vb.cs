using System;
using System.Text;
using System.IO;
using System.Windows.Forms;
using Microsoft.Scripting;
using Microsoft.Scripting.Hosting;
using IronPython.Hosting;
using IronPython.Runtime.Exceptions;
using Plugins;

namespace EmbeddingPlugin
{
    /// <summary>
    /// Routes script output into the text box: each Write is decoded as UTF-8 and appended, so
    /// nothing is kept in the underlying memory buffer.
    /// </summary>
    internal class PythonStream : MemoryStream
    {
        private TextBox _output;

        public PythonStream(TextBox textbox) => _output = textbox;

        public override void Write(byte[] buffer, int offset, int count)
        {
            _output.AppendText(Encoding.UTF8.GetString(buffer, offset, count));
        }
    }

    /// <summary>
    /// Binds one toolbar button to the plugin at a fixed list position; reordering the plugin list
    /// changes which plugin a button runs.
    /// </summary>
    internal class ButtonHandler
    {
        private Engine _engine;
        private int _index;

        public ButtonHandler(Engine engine, int index, ToolStripButton button)
        {
            _engine = engine;
            _index = index;
            button.Click += new EventHandler(ClickHandler);
        }

        public void ClickHandler(object sender, EventArgs e)
        {
            _engine.ExecutePluginAtIndex(_index);
        }
    }
}
