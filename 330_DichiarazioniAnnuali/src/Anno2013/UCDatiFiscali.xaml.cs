/*
 * Loads its markup and exposes the eight scroll viewers parteb0 to parteb7 as ParteB0 to ParteB7,
 * one property per named section, so outside code can reach each of them.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali.xaml
    /// </summary>
    public partial class UCDatiFiscali : UserControl
    {
        /// <summary>
        /// Each getter returns the field generated from the markup name. A setter replaces only
        /// that reference, and the viewer already placed on screen is neither moved nor replaced.
        /// </summary>
        public ScrollViewer ParteB0 { get { return parteb0; } set { parteb0 = value; } }
        public ScrollViewer ParteB1 { get { return parteb1; } set { parteb1 = value; } }
        public ScrollViewer ParteB2 { get { return parteb2; } set { parteb2 = value; } }
        public ScrollViewer ParteB3 { get { return parteb3; } set { parteb3 = value; } }
        public ScrollViewer ParteB4 { get { return parteb4; } set { parteb4 = value; } }
        public ScrollViewer ParteB5 { get { return parteb5; } set { parteb5 = value; } }
        public ScrollViewer ParteB6 { get { return parteb6; } set { parteb6 = value; } }
        public ScrollViewer ParteB7 { get { return parteb7; } set { parteb7 = value; } }


        public UCDatiFiscali()
        {
            InitializeComponent();
        }
    }
}
