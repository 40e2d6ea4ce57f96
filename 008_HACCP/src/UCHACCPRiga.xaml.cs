using System.Windows;
using System.Windows.Controls;

namespace HACCP
{
    /// <summary>
    /// Logica di interazione per UCHACCPRiga.xaml
    /// </summary>
    public partial class UCHACCPRiga : UserControl
    {
        /// <summary>
        /// Has no model or handlers; only the horizontal stackValori panel from bridator XAML.
        /// </summary>
        public UCHACCPRiga()
        {
            InitializeComponent();
        }
    }
}
