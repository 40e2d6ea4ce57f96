/*
 * Code-behind for the tax-data container control: after loading its markup it exposes fifteen
 * named scroll viewers, parteb0 through parteb14, as properties ParteB0 to ParteB14 so outside
 * code can reach each section.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;


namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali.xaml
    /// </summary>
    public partial class UCDatiFiscali : UserControl
    {
        public UCDatiFiscali()
        {
            // Must run before any property below is read, because the named fields they wrap stay
            // null until the markup is loaded.
            this.InitializeComponent();
        }

        /// <summary>
        /// Each property maps onto the markup field with the same index, and a setter changes only
        /// the reference held here, not the element displayed.
        /// </summary>
        public ScrollViewer ParteB0 { get => parteb0; set => parteb0 = value; }
        public ScrollViewer ParteB1 { get => parteb1; set => parteb1 = value; }
        public ScrollViewer ParteB2 { get => parteb2; set => parteb2 = value; }
        public ScrollViewer ParteB3 { get => parteb3; set => parteb3 = value; }
        public ScrollViewer ParteB4 { get => parteb4; set => parteb4 = value; }
        public ScrollViewer ParteB5 { get => parteb5; set => parteb5 = value; }
        public ScrollViewer ParteB6 { get => parteb6; set => parteb6 = value; }
        public ScrollViewer ParteB7 { get => parteb7; set => parteb7 = value; }
        public ScrollViewer ParteB8 { get => parteb8; set => parteb8 = value; }
        public ScrollViewer ParteB9 { get => parteb9; set => parteb9 = value; }

        public ScrollViewer ParteB10 { get => parteb10; set => parteb10 = value; }

        public ScrollViewer ParteB11 { get => parteb11; set => parteb11 = value; }

        public ScrollViewer ParteB12 { get => parteb12; set => parteb12 = value; }

        public ScrollViewer ParteB13 { get => parteb13; set => parteb13 = value; }

        /// <summary>
        /// Last section; another section needs a new named element in the markup plus a matching
        /// property here.
        /// </summary>
        public ScrollViewer ParteB14 { get => parteb14; set => parteb14 = value; }
    }
}
