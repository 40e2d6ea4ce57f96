/*
 * Publishes four XAML scroll viewers, partec0 to partec3, as ParteC0 to ParteC3; setters replace
 * only the field, not what is displayed.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiPrevidenziali : UserControl {
        // xaml controls
        public ScrollViewer ParteC0 { get { return partec0; } set { partec0 = value; } }
        public ScrollViewer ParteC1 { get { return partec1; } set { partec1 = value; } }
        public ScrollViewer ParteC2 { get { return partec2; } set { partec2 = value; } }
        public ScrollViewer ParteC3 { get { return partec3; } set { partec3 = value; } }

        public UCDatiPrevidenziali() {
            // Assigns the partec fields; the properties return null until then.
            InitializeComponent();

        }
    }
}
