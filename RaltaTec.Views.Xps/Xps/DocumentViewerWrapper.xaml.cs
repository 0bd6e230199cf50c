/*
 * Code-behind for a WPF user control whose visual tree is defined in markup and built by
 * InitializeComponent, with Exclude attributes at assembly and type level.
 */
using System.Windows;
using System.Windows.Controls;

using System.Reflection;

[assembly: Obfuscation(Exclude = true)]

namespace RaltaTec.Views.Xps.Xps
{
    /// <summary>
    /// Interaction logic for DocumentViewerWrapper.xaml
    /// </summary>
    [Obfuscation(Exclude = true)]
    public partial class DocumentViewerWrapper : UserControl
    {
        public DocumentViewerWrapper()
        {
            InitializeComponent();
        }
    }
}
