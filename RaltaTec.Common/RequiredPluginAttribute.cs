using System;

namespace RaltaTec.Common {
	/// <summary>
	/// Names the plug-in a viewer needs before it can open files; the plug-in is installed into a
	/// folder of that name in the program folder.
	/// </summary>
	[AttributeUsage(AttributeTargets.Class)]
	public sealed class RequiredPluginAttribute : Attribute {

		public RequiredPluginAttribute(string name) {
			Name = name;
		}

		public string Name { get; private set; }
	}
}
