using System;

namespace RaltaTec.Common {
	/// <summary>
	/// Name under which a viewer's extensions are listed together, for example in the open dialog's
	/// filter.
	/// </summary>
	[AttributeUsage(AttributeTargets.Class)]
	public sealed class ExtensionsGroupNameAttribute : Attribute {

		public ExtensionsGroupNameAttribute(string groupName) {
			GroupName = groupName;
		}

		public string GroupName { get; private set; }
	}
}
