using System.Windows.Controls;

namespace TipiDocumenti
{
    /// <summary>
    /// Logica di interazione per UserControl1.xaml
    /// </summary>
    public partial class UserControl1 : UserControl
    {
        /// <summary>
        /// Holds no content or logic beyond loading bridator XAML.
        /// </summary>
        public UserControl1()
        {
            InitializeComponent();
        }
    }
}
