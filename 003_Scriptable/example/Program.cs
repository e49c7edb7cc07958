using System;

namespace ScriptableExample
{
    // Does the page script's part: calls method on the scriptable object.
    class Program
    {
        class Greeter : Scriptable.Scriptable
        {
            public override string real(string value) => "hello " + value;
        }

        static void Main(string[] args)
        {
            Console.WriteLine(new Scriptable.Scriptable().method(args[0]));
            Console.WriteLine(new Greeter().method(args[0]));
        }
    }
}
