/*
 * Runs the .py files of a folder in one shared IronPython engine, keeps an instance of each Python
 * class that derives from Plugin, and runs a chosen plugin when its toolbar button is clicked.
 * Script output reaches the text box through PythonStream, and Run appends any exception as
 * Python-formatted text there instead of letting it escape.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.IO;
using System.Windows.Forms;
using Microsoft.Scripting;
using Microsoft.Scripting.Hosting;
using IronPython.Hosting;
using IronPython.Runtime.Exceptions;
using IronPython.Runtime.Types;
using Plugins;

namespace EmbeddingPlugin
{
    /// <summary>
    /// One IronPython engine for the plugin files of a folder: their output and errors go into the text box.
    /// </summary>
    internal class Engine
    {
        private ScriptEngine _engine = Python.CreateEngine();
        private TextBox _output;

        public List<Plugin> Plugins { get; } = new List<Plugin>();

        public Engine(TextBox output, string folder)
        {
            _output = output;
            _engine.Runtime.IO.SetOutput(new PythonStream(output), Encoding.UTF8);
            // Lets the scripts import the Plugin base class from its host assembly.
            _engine.Runtime.LoadAssembly(typeof(Plugin).Assembly);
            string[] files = Directory.GetFiles(folder, "*.py");
            // Ordinal order fixes the load order and so the plugin indices: "B.py" comes before
            // "a.py".
            Array.Sort(files, StringComparer.Ordinal);
            foreach (string file in files)
                Run(() =>
                {
                    // If a file throws, plugins it already added stay, but its remaining names are
                    // skipped.
                    foreach (var item in _engine.ExecuteFile(file).GetItems())
                        if (item.Value is PythonType type && type.__clrtype__().IsSubclassOf(typeof(Plugin)))
                            Plugins.Add((Plugin)(object)_engine.Operations.CreateInstance(type));
                });
        }

        public void ExecutePluginAtIndex(int index) => Run(Plugins[index].Execute);

        private void Run(Action action)
        {
            try
            {
                action();
            }
            catch (Exception e)
            {
                _output.AppendText(_engine.GetService<ExceptionOperations>().FormatException(e) + Environment.NewLine);
            }
        }
    }

    internal class PythonStream : MemoryStream
    {
        private TextBox _output;

        public PythonStream(TextBox textbox) => _output = textbox;

        /// <summary>
        /// Overriding Write sends each chunk straight to the text box instead of storing it in
        /// memory.
        /// </summary>
        public override void Write(byte[] buffer, int offset, int count)
        {
            _output.AppendText(Encoding.UTF8.GetString(buffer, offset, count));
        }
    }

    internal class ButtonHandler
    {
        private Engine _engine;
        /// <summary>
        /// Position in Engine.Plugins; it must be in range when the button is clicked.
        /// </summary>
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
