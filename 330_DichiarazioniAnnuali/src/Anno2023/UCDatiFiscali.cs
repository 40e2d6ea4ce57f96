/*
 * Code-behind for a WPF user control that loads its XAML layout and exposes fifteen ScrollViewer
 * elements, parteb0 through parteb14, as the properties ParteB0 to ParteB14, so outside code can
 * reach each section's scroll area. InitializeComponent fills these fields, so the properties
 * return null until it has run in the constructor.
 */
using DichiarazioniAnnuali.Model;
using System.Windows;
using System.Windows.Controls;


namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Interaction logic for UCDatiFiscali.xaml
    /// </summary>
    public partial class UCDatiFiscali : UserControl
    {
        /// <summary>
        /// Each setter replaces only the field reference. It does not move or swap the element
        /// shown in the visual tree, so assigning a ScrollViewer here leaves the displayed layout
        /// unchanged.
        /// </summary>
        public ScrollViewer ParteB0 { get { return parteb0; } set { parteb0 = value; } }
        public ScrollViewer ParteB1 { get { return parteb1; } set { parteb1 = value; } }
        public ScrollViewer ParteB2 { get { return parteb2; } set { parteb2 = value; } }
        public ScrollViewer ParteB3 { get { return parteb3; } set { parteb3 = value; } }
        public ScrollViewer ParteB4 { get { return parteb4; } set { parteb4 = value; } }
        public ScrollViewer ParteB5 { get { return parteb5; } set { parteb5 = value; } }
        public ScrollViewer ParteB6 { get { return parteb6; } set { parteb6 = value; } }
        public ScrollViewer ParteB7 { get { return parteb7; } set { parteb7 = value; } }
        public ScrollViewer ParteB8 { get { return parteb8; } set { parteb8 = value; } }
        public ScrollViewer ParteB9 { get { return parteb9; } set { parteb9 = value; } }
        public ScrollViewer ParteB10 { get { return parteb10; } set { parteb10 = value; } }
        public ScrollViewer ParteB11 { get { return parteb11; } set { parteb11 = value; } }
        public ScrollViewer ParteB12 { get { return parteb12; } set { parteb12 = value; } }
        public ScrollViewer ParteB13 { get { return parteb13; } set { parteb13 = value; } }
        public ScrollViewer ParteB14 { get { return parteb14; } set { parteb14 = value; } }

        
        public UCDatiFiscali() 
        {
            InitializeComponent();         
        }

        
    }
}
