// Stand-in for ICSharpCode.TextEditor.Document: the document with its undo stack, and the
// highlighting manager that knows the syntax modes by name and file extension.
using System;
using System.Collections.Generic;
using System.IO;

namespace ICSharpCode.TextEditor.Document
{
	/// <summary>One edit: at Offset, RemovedText was replaced by InsertedText.</summary>
	internal sealed class TextEdit
	{
		public int Offset;
		public string RemovedText;
		public string InsertedText;

		/// <summary>The edit that turns oldText into newText, or null when they are equal.</summary>
		public static TextEdit Between(string oldText, string newText)
		{
			if (oldText == newText) return null;
			int prefix = 0;
			int max = Math.Min(oldText.Length, newText.Length);
			while (prefix < max && oldText[prefix] == newText[prefix]) prefix++;
			int suffix = 0;
			while (suffix < max - prefix && oldText[oldText.Length - 1 - suffix] == newText[newText.Length - 1 - suffix]) suffix++;
			return new TextEdit {
				Offset = prefix,
				RemovedText = oldText.Substring(prefix, oldText.Length - prefix - suffix),
				InsertedText = newText.Substring(prefix, newText.Length - prefix - suffix)
			};
		}
	}

	public class UndoStack
	{
		readonly Stack<TextEdit> undo = new Stack<TextEdit>();
		readonly Stack<TextEdit> redo = new Stack<TextEdit>();
		readonly DefaultDocument document;

		internal UndoStack(DefaultDocument document) { this.document = document; }

		public event EventHandler ActionUndone;
		public event EventHandler ActionRedone;

		public bool CanUndo { get { return undo.Count > 0; } }
		public bool CanRedo { get { return redo.Count > 0; } }

		/// <summary>A new edit drops everything that could have been redone.</summary>
		internal void Push(TextEdit edit)
		{
			undo.Push(edit);
			redo.Clear();
		}

		public void ClearAll()
		{
			undo.Clear();
			redo.Clear();
		}

		public void Undo()
		{
			if (!CanUndo) return;
			TextEdit edit = undo.Pop();
			document.Apply(edit.Offset, edit.InsertedText.Length, edit.RemovedText);
			redo.Push(edit);
			ActionUndone?.Invoke(this, EventArgs.Empty);
		}

		public void Redo()
		{
			if (!CanRedo) return;
			TextEdit edit = redo.Pop();
			document.Apply(edit.Offset, edit.RemovedText.Length, edit.InsertedText);
			undo.Push(edit);
			ActionRedone?.Invoke(this, EventArgs.Empty);
		}
	}

	/// <summary>The text of the editor, its undo stack and its highlighting mode.</summary>
	public class DefaultDocument
	{
		string text = string.Empty;

		internal DefaultDocument()
		{
			UndoStack = new UndoStack(this);
			HighlightingStrategy = HighlightingManager.Manager.DefaultHighlighting;
		}

		public UndoStack UndoStack { get; }

		public DefaultHighlightingStrategy HighlightingStrategy { get; set; }

		/// <summary>Raised after each committed change of the text.</summary>
		public event EventHandler UpdateCommited;

		/// <summary>Raised when undo or redo replaced the text, so the editing surface shows it.</summary>
		internal event EventHandler TextReplaced;

		public string TextContent {
			get { return text; }
			set {
				text = value ?? string.Empty;
				LastEditOffset = 0;
				UndoStack.ClearAll();
				TextReplaced?.Invoke(this, EventArgs.Empty);
				CommitUpdate();
			}
		}

		/// <summary>Takes an edit made on the editing surface onto the undo stack.</summary>
		internal void Record(string newText)
		{
			TextEdit edit = TextEdit.Between(text, newText);
			if (edit == null) return;
			text = newText;
			UndoStack.Push(edit);
			CommitUpdate();
		}

		internal int LastEditOffset { get; private set; }

		internal void Apply(int offset, int length, string insert)
		{
			text = text.Remove(offset, length).Insert(offset, insert);
			LastEditOffset = offset + insert.Length;
			TextReplaced?.Invoke(this, EventArgs.Empty);
			CommitUpdate();
		}

		void CommitUpdate()
		{
			UpdateCommited?.Invoke(this, EventArgs.Empty);
		}
	}

	/// <summary>A syntax mode as a provider lists it: its name and the file extensions it is for.</summary>
	public class SyntaxMode
	{
		public SyntaxMode(string fileName, string name, string[] extensions)
		{
			FileName = fileName;
			Name = name;
			Extensions = extensions;
		}

		public string FileName { get; }
		public string Name { get; }
		public string[] Extensions { get; }
	}

	public interface ISyntaxModeFileProvider
	{
		ICollection<SyntaxMode> SyntaxModes { get; }
	}

	/// <summary>A highlighting mode; this editor keeps its name and extensions and draws plain text.</summary>
	public class DefaultHighlightingStrategy
	{
		public DefaultHighlightingStrategy(string name, string[] extensions)
		{
			Name = name;
			Extensions = extensions;
		}

		public string Name { get; }
		public string[] Extensions { get; }

		public override string ToString() { return Name; }
	}

	public class HighlightingManager
	{
		public static HighlightingManager Manager { get; } = new HighlightingManager();

		// Later additions of the same name replace earlier ones.
		readonly Dictionary<string, DefaultHighlightingStrategy> modes =
			new Dictionary<string, DefaultHighlightingStrategy>(StringComparer.OrdinalIgnoreCase);

		HighlightingManager()
		{
			DefaultHighlighting = new DefaultHighlightingStrategy("Default", new string[0]);
			modes[DefaultHighlighting.Name] = DefaultHighlighting;
			Add("C#", ".cs");
			Add("VBNET", ".vb");
			Add("Java", ".java");
			Add("JavaScript", ".js");
			Add("C++.NET", ".c;.h;.cc;.cpp;.hpp");
			Add("PHP", ".php");
			Add("HTML", ".htm;.html;.asp;.aspx;.ascx;.asax;.asmx;.ashx");
			Add("XML", ".xml;.xsl;.xslt;.xsd;.config");
			Add("Boo", ".boo");
			Add("Coco", ".atg");
			Add("TeX", ".tex");
			Add("Patch", ".patch;.diff");
			Add("BAT", ".bat;.cmd");
			Add("Python", ".py");
		}

		void Add(string name, string extensions)
		{
			modes[name] = new DefaultHighlightingStrategy(name, extensions.Split(';'));
		}

		public DefaultHighlightingStrategy DefaultHighlighting { get; }

		public void AddSyntaxModeFileProvider(ISyntaxModeFileProvider syntaxModeFileProvider)
		{
			foreach (SyntaxMode mode in syntaxModeFileProvider.SyntaxModes) {
				modes[mode.Name] = new DefaultHighlightingStrategy(mode.Name, mode.Extensions);
			}
		}

		/// <summary>The mode of that name, or null when there is none.</summary>
		public DefaultHighlightingStrategy FindHighlighter(string name)
		{
			DefaultHighlightingStrategy mode;
			return modes.TryGetValue(name, out mode) ? mode : null;
		}

		/// <summary>The mode listing the file's extension, else the default mode.</summary>
		public DefaultHighlightingStrategy FindHighlighterForFile(string fileName)
		{
			string extension = Path.GetExtension(fileName);
			foreach (DefaultHighlightingStrategy mode in modes.Values) {
				foreach (string modeExtension in mode.Extensions) {
					if (string.Equals(modeExtension, extension, StringComparison.OrdinalIgnoreCase)) return mode;
				}
			}
			return DefaultHighlighting;
		}
	}
}
