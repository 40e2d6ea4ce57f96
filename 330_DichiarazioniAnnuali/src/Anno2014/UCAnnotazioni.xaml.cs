/*
 * Publishes the XAML scroll viewer note0 as Note0; setting it swaps only the field, not the
 * displayed element.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCAnnotazioni : UserControl {
        // xaml controls
        public ScrollViewer Note0 { get { return note0; } set { note0 = value; } }

        public UCAnnotazioni() {
            InitializeComponent();

        }
    }
}
