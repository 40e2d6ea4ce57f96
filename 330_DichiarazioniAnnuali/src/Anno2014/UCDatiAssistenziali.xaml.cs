/*
 * Publishes four XAML scroll viewers, parted0 to parted3, as ParteD0 to ParteD3 so outside code
 * can reach each section; setters swap only fields, not displayed elements.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiAssistenziali : UserControl {
        // xaml controls
        public ScrollViewer ParteD0 { get { return parted0; } set { parted0 = value; } }
        public ScrollViewer ParteD1 { get { return parted1; } set { parted1 = value; } }
        public ScrollViewer ParteD2 { get { return parted2; } set { parted2 = value; } }
        public ScrollViewer ParteD3 { get { return parted3; } set { parted3 = value; } }
        public UCDatiAssistenziali() {
            // Assigns the parted fields, so the properties return null before this runs.
            InitializeComponent();

        }
    }
}
