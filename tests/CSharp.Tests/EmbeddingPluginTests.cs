/*
 * Checks the plugin host end to end, first through the main form built from the plugins folder
 * beside the test binaries. It then checks an engine loaded from a temporary folder that holds one
 * script that won't parse and one whose plugin raises.
 */
using System.IO;
using System.Linq;
using System.Windows.Forms;
using EmbeddingPlugin;
using EmbeddingPlugin.My;
using Xunit;

namespace CSharp.Tests
{
    public class EmbeddingPluginTests
    {
        [Fact]
        public void ButtonRunsItsPlugin()
        {
            var form = MyProject.Forms.EmbeddedPluginVB;
            var buttons = form.Controls.OfType<ToolStrip>().Single().Items;
            var output = form.Controls.OfType<TextBox>().Single();

            // Button labels are each plugin's Name in load order, so index 1 runs the second
            // plugin.
            Assert.Equal(new[] { "Hello", "Squares" }, buttons.Cast<ToolStripItem>().Select(b => b.Text));
            buttons[1].PerformClick();
            Assert.Equal("Squares: 1 4 9 16 25", output.Text.Trim());
        }

        [Fact]
        public void PythonErrorsGoIntoTheTextBox()
        {
            string folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName;
            // bad.py fails to parse, so its SyntaxError is written during construction and it adds
            // no plugin, while boom.py still loads.
            File.WriteAllText(Path.Combine(folder, "bad.py"), "def broken(:\n");
            File.WriteAllText(Path.Combine(folder, "boom.py"),
                "from Plugins import Plugin\nclass Boom(Plugin):\n    Name = property(lambda self: 'Boom')\n    def Execute(self):\n        raise ValueError('boom')\n");
            var output = new TextBox();

            var engine = new Engine(output, folder);
            Assert.Contains("SyntaxError", output.Text);
            Assert.Single(engine.Plugins);

            engine.ExecutePluginAtIndex(0);
            Assert.Contains("ValueError: boom", output.Text);
            Directory.Delete(folder, true);
        }
    }
}
