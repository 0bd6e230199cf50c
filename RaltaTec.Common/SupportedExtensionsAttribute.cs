using System;

namespace RaltaTec.Common {
	/// <summary>
	/// The file extensions a viewer opens. Each entry is "EXT|Description" or just "EXT", the
	/// extension without its dot.
	/// </summary>
	[AttributeUsage(AttributeTargets.Class)]
	public sealed class SupportedExtensionsAttribute : Attribute {

		public SupportedExtensionsAttribute(params string[] extensions) {
			Extensions = extensions;
		}

		/// <summary>The entries as given.</summary>
		public string[] Extensions { get; private set; }
	}
}
