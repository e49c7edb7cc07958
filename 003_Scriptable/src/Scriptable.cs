/*
 * Exposes a class to browser script, with method forwarding to the virtual real, which returns a
 * fixed string unless overridden.
 */
using System.Windows.Browser;

namespace Scriptable
{
    [ScriptableType()]
    public class Scriptable
    {
        public Scriptable()
        {
        }

        public string method(string value)
        {
            // Virtual dispatch lets a subclass override of real change this result too.
            return real(value);
        }

        [ScriptableMember()]
        public virtual string real(string value)
        {
            return "override me";
        }
    }
}
