/*
 * Publishes eight XAML scroll viewers, parteb0 to parteb7, as ParteB0 to ParteB7 so other code can
 * reach each section of the page. Each property reads or writes only its backing field, so
 * assigning one changes what later callers get back but leaves the element shown on screen
 * untouched. Index N in a property name matches index N in its field.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiFiscali : UserControl {
        // xaml controls
        public ScrollViewer ParteB0 { get { return parteb0; } set { parteb0 = value; } }
        public ScrollViewer ParteB1 { get { return parteb1; } set { parteb1 = value; } }
        public ScrollViewer ParteB2 { get { return parteb2; } set { parteb2 = value; } }
        public ScrollViewer ParteB3 { get { return parteb3; } set { parteb3 = value; } }
        public ScrollViewer ParteB4 { get { return parteb4; } set { parteb4 = value; } }
        public ScrollViewer ParteB5 { get { return parteb5; } set { parteb5 = value; } }
        public ScrollViewer ParteB6 { get { return parteb6; } set { parteb6 = value; } }
        public ScrollViewer ParteB7 { get { return parteb7; } set { parteb7 = value; } }
        public UCDatiFiscali() {
            // Fills the parteb fields from the XAML; every ParteB property returns null until this
            // call has run.
            InitializeComponent();

        }

    }
}
