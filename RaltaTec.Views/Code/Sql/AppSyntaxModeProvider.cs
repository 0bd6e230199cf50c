using System.Collections.Generic;
using ICSharpCode.TextEditor.Document;

namespace RaltaTec.Views.Code.Sql {
	/// <summary>
	/// Adds the SQL syntax mode, which the text editor does not bring, for .sql files.
	/// </summary>
	public class AppSyntaxModeProvider : ISyntaxModeFileProvider {

		private readonly List<SyntaxMode> syntaxModes = new List<SyntaxMode> {
			new SyntaxMode("SQL-Mode.xshd", "SQL", new[] { ".sql" })
		};

		public ICollection<SyntaxMode> SyntaxModes {
			get { return syntaxModes; }
		}
	}
}
