// Part of the DevExpress XtraRichEdit stand-in: turns HTML into rich text for the rich edit control.
// HtmlAgilityPack parses the HTML; paragraphs, line breaks, headings, bold, italic and underline
// are kept, with the font size, weight, style and decoration given by class rules of the style
// sheet or by style attributes.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using HtmlAgilityPack;

namespace DevExpress.XtraRichEdit
{
    internal sealed class HtmlToRtf
    {
        struct Format
        {
            public bool Bold, Italic, Underline;
            public int HalfPoints;
        }

        static readonly string[] Blocks = { "p", "div", "h1", "h2", "h3", "h4", "h5", "h6", "li", "tr", "table", "ul", "ol", "blockquote", "pre" };
        static readonly int[] HeadingPoints = { 24, 18, 14, 12, 10, 8 };

        readonly Dictionary<string, string> classRules = new Dictionary<string, string>();
        /// <summary>
        /// Every run uses font 0 in this stub, so font families and colours from the HTML are lost,
        /// unlike the DevExpress HTML import, which keeps them along with tables and images.
        /// </summary>
        readonly StringBuilder rtf = new StringBuilder(@"{\rtf1\ansi\deff0{\fonttbl{\f0 Times New Roman;}}");
        bool lineStart = true;
        bool spacePending;

        public static string Convert(string html)
        {
            var document = new HtmlDocument();
            document.LoadHtml(html);
            var converter = new HtmlToRtf();
            foreach (HtmlNode style in document.DocumentNode.Descendants("style"))
                foreach (Match rule in Regex.Matches(style.InnerText, @"\.([\w-]+)\s*\{([^}]*)\}"))
                    converter.classRules[rule.Groups[1].Value] = rule.Groups[2].Value;
            converter.Write(document.DocumentNode.SelectSingleNode("//body") ?? document.DocumentNode, new Format { HalfPoints = 24 });
            return converter.rtf.Append('}').ToString();
        }

        void Write(HtmlNode node, Format format)
        {
            if (node.NodeType == HtmlNodeType.Text)
            {
                WriteText(HtmlEntity.DeEntitize(node.InnerText), format);
                return;
            }
            if (node.NodeType != HtmlNodeType.Element && node.NodeType != HtmlNodeType.Document) return;
            string name = node.Name.ToLowerInvariant();
            if (name == "head" || name == "style" || name == "script" || name == "title") return;
            if (name == "br")
            {
                rtf.Append(@"\line ");
                lineStart = true;
                return;
            }
            if (name == "b" || name == "strong") format.Bold = true;
            if (name == "i" || name == "em") format.Italic = true;
            if (name == "u") format.Underline = true;
            if (name.Length == 2 && name[0] == 'h' && name[1] >= '1' && name[1] <= '6')
            {
                format.Bold = true;
                format.HalfPoints = HeadingPoints[name[1] - '1'] * 2;
            }
            foreach (string className in node.GetAttributeValue("class", "").Split((char[])null, StringSplitOptions.RemoveEmptyEntries))
                if (classRules.TryGetValue(className, out string rule)) ApplyStyle(rule, ref format);
            ApplyStyle(node.GetAttributeValue("style", ""), ref format);

            foreach (HtmlNode child in node.ChildNodes) Write(child, format);
            if (Blocks.Contains(name) && !lineStart)
            {
                rtf.Append(@"\par ");
                lineStart = true;
            }
        }

        static void ApplyStyle(string declarations, ref Format format)
        {
            foreach (string declaration in HtmlEntity.DeEntitize(declarations).Split(';'))
            {
                string[] parts = declaration.Split(new[] { ':' }, 2);
                if (parts.Length < 2) continue;
                string value = parts[1].Trim().ToLowerInvariant();
                switch (parts[0].Trim().ToLowerInvariant())
                {
                    case "font-weight":
                        format.Bold = value == "bold" || value == "bolder" || (int.TryParse(value, out int weight) && weight >= 600);
                        break;
                    case "font-style":
                        format.Italic = value == "italic" || value == "oblique";
                        break;
                    case "text-decoration":
                        format.Underline = value.Contains("underline");
                        break;
                    case "font-size":
                        Match size = Regex.Match(value, @"^([\d.]+)\s*(pt|px)$");
                        if (size.Success && double.TryParse(size.Groups[1].Value, NumberStyles.Float, CultureInfo.InvariantCulture, out double amount))
                            format.HalfPoints = Math.Max(2, (int)Math.Round((size.Groups[2].Value == "px" ? amount * 0.75 : amount) * 2));
                        break;
                }
            }
        }

        // Runs of white space show as one space, also across elements, and none at the start or
        // the end of a line.
        void WriteText(string text, Format format)
        {
            text = Regex.Replace(text, @"\s+", " ");
            bool spaceAfter = text.EndsWith(" ");
            bool space = !lineStart && (spacePending || text.StartsWith(" "));
            text = text.Trim();
            spacePending = space && text.Length == 0 || spaceAfter;
            if (text.Length == 0) return;
            if (space) text = " " + text;
            lineStart = false;
            rtf.Append(@"{\plain\fs").Append(format.HalfPoints);
            if (format.Bold) rtf.Append(@"\b");
            if (format.Italic) rtf.Append(@"\i");
            if (format.Underline) rtf.Append(@"\ul");
            rtf.Append(' ');
            foreach (char c in text)
            {
                if (c == '\\' || c == '{' || c == '}') rtf.Append('\\').Append(c);
                else if (c < 128) rtf.Append(c);
                else rtf.Append(@"\u").Append((short)c).Append('?');
            }
            rtf.Append('}');
        }
    }
}
