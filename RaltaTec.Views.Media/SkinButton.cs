using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace RaltaTec.Views.Media
{
	/// <summary>
	/// A flat button that shows the image of the assembly's resources that Resource names.
	/// </summary>
	[ToolboxItem(false)]
	public class SkinButton : Button
	{
		private string resource;

		public string Resource
		{
			get { return resource; }
			set
			{
				resource = value;
				Image = string.IsNullOrEmpty(value) ? null : Properties.Resources.ResourceManager.GetObject(value) as Image;
			}
		}
	}
}
