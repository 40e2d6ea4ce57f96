/*
 * Code-behind for a WPF user control that loads its XAML and exposes the ScrollViewer note0 as
 * Note0.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    public partial class UCAnnotazioni : UserControl
    {
        public ScrollViewer Note0 { get { return this.note0; } set { this.note0 = value; } }

        public UCAnnotazioni()
        {
            InitializeComponent();

        }
    }
}
