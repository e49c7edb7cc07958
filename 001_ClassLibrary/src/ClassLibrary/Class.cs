using System;

namespace ClassLibrary {
    /// <summary>
    /// Static, so callers invoke both methods on the class directly; each prints one fixed line to
    /// the console.
    /// </summary>
    public static class Class {
        public static void Method1() {
            Console.WriteLine("Hello World from Method 1");
        }

        public static void Method2() {
            Console.WriteLine("Hello World from Method 2");
        }
    }
}
