/*
 * Hosts four scroll viewers and exposes them as the public properties ParteC0 to ParteC3, so
 * outside code can reach each part; the constructor only loads the layout.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Interaction logic for UCDatiPrevidenziali.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Each setter only replaces the stored field reference, with no checks or change
        /// notification.
        /// </summary>
        public ScrollViewer ParteC0
        {
            get { return partec0; }
            set { partec0 = value; }
        }
        public ScrollViewer ParteC1
        {
            get { return partec1; }
            set { partec1 = value; }
        }
        public ScrollViewer ParteC2
        {
            get { return partec2; }
            set { partec2 = value; }
        }
        public ScrollViewer ParteC3
        {
            get { return partec3; }
            set { partec3 = value; }
        }
        public UCDatiPrevidenziali()
        {
            InitializeComponent();
        }
    }
}
