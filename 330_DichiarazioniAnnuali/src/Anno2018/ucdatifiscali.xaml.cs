/*
 * Code-behind for a WPF user control that loads its XAML and exposes fourteen ScrollViewer
 * elements, parteb0 through parteb13, as the read-write properties ParteB0 through ParteB13. Other
 * code can use these properties to reach each part without walking the visual tree.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    public partial class UCDatiFiscali : UserControl
    {
        /// <summary>
        /// Each ParteB getter returns the field of the same index. Each setter only reassigns that
        /// field, so after a set the getter returns the new object rather than the one created from
        /// the XAML.
        /// </summary>
        public ScrollViewer ParteB0 { get { return this.parteb0; } set { this.parteb0 = value; } }
        public ScrollViewer ParteB1 { get { return this.parteb1; } set { this.parteb1 = value; } }
        public ScrollViewer ParteB2 { get { return this.parteb2; } set { this.parteb2 = value; } }
        public ScrollViewer ParteB3 { get { return this.parteb3; } set { this.parteb3 = value; } }
        public ScrollViewer ParteB4 { get { return this.parteb4; } set { this.parteb4 = value; } }
        public ScrollViewer ParteB5 { get { return this.parteb5; } set { this.parteb5 = value; } }
        public ScrollViewer ParteB6 { get { return this.parteb6; } set { this.parteb6 = value; } }
        public ScrollViewer ParteB7 { get { return this.parteb7; } set { this.parteb7 = value; } }
        public ScrollViewer ParteB8 { get { return this.parteb8; } set { this.parteb8 = value; } }
        public ScrollViewer ParteB9 { get { return this.parteb9; } set { this.parteb9 = value; } }
        public ScrollViewer ParteB10 { get { return this.parteb10; } set { this.parteb10 = value; } }
        public ScrollViewer ParteB11 { get { return this.parteb11; } set { this.parteb11 = value; } }
        public ScrollViewer ParteB12 { get { return this.parteb12; } set { this.parteb12 = value; } }
        public ScrollViewer ParteB13 { get { return this.parteb13; } set { this.parteb13 = value; } }
        /// <summary>
        /// Builds the tab control with bridator fourteen scroll viewers.
        /// </summary>
        public UCDatiFiscali()
        {
            // This call assigns the parteb fields, so the ParteB properties return the XAML
            // elements only after it has run.
            InitializeComponent();

        }
    }
}
