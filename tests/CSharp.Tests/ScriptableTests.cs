/*
 * Checks that method answers through real. The base class gives its default text, and a subclass
 * gives its override.
 */
using Xunit;

namespace CSharp.Tests
{
    public class ScriptableTests
    {
        class Echo : Scriptable.Scriptable
        {
            public override string real(string value) => "echo " + value;
        }

        [Fact]
        public void MethodAnswersThroughReal()
        {
            Assert.Equal("override me", new Scriptable.Scriptable().method("x"));
            Assert.Equal("echo x", new Echo().method("x"));
        }
    }
}
