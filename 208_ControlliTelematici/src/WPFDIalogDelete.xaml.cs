using System.Windows;
using System.Windows.Controls;

namespace ControlliTelematici
{
    /// <summary>
    /// Logica di interazione per WPFDIalogDelete.xaml
    /// </summary>
    public partial class WPFDIalogDelete : System.Windows.Window
    {
        /// <summary>
        /// Shown while the Temp folders are being emptied before a run.
        /// </summary>
        public WPFDIalogDelete()
        {
            InitializeComponent();
        }
    }
}
