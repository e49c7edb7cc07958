// Stand-in for Silverlight's browser bridge: only the two attributes that Scriptable.cs uses. Nothing reads them here.
using System;

namespace System.Windows.Browser
{
    public sealed class ScriptableTypeAttribute : Attribute { }

    public sealed class ScriptableMemberAttribute : Attribute { }
}
