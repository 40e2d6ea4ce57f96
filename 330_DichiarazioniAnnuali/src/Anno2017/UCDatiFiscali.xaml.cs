/*
 * Hosts one panel and exposes fourteen ScrollViewer references, ParteB0 through ParteB13, as
 * public properties so code outside the control can reach them. The constructor only loads the
 * markup, which fills the fields behind these properties. Each property reads or writes its field
 * directly, with no checks or change notifications.
 */
using System.Windows;
using System.Windows.Controls;


using Controllo;

using CommonClass.Anagrafica;
using DichiarazioniAnnuali;
using CommonClass.Telematico;

namespace DichiarazioniAnnuali.Anno2017
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali.xaml
    /// </summary>
    public partial class UCDatiFiscali : UserControl
    {
        /// <summary>
        /// Setting any ParteB property replaces only the stored reference. The ScrollViewer already
        /// on screen stays where it is in the visual tree, and later reads of the property return
        /// the new object.
        /// </summary>
        public ScrollViewer ParteB0
        {
            get { return parteb0; }
            set { parteb0 = value; }
        }
        public ScrollViewer ParteB1
        {
            get { return parteb1; }
            set { parteb1 = value; }
        }
        public ScrollViewer ParteB2
        {
            get { return parteb2; }
            set { parteb2 = value; }
        }
        public ScrollViewer ParteB3
        {
            get { return parteb3; }
            set { parteb3 = value; }
        }
        public ScrollViewer ParteB4
        {
            get { return parteb4; }
            set { parteb4 = value; }
        }
        public ScrollViewer ParteB5
        {
            get { return parteb5; }
            set { parteb5 = value; }
        }
        public ScrollViewer ParteB6
        {
            get { return parteb6; }
            set { parteb6 = value; }
        }
        public ScrollViewer ParteB7
        {
            get { return parteb7; }
            set { parteb7 = value; }
        }
        public ScrollViewer ParteB8
        {
            get { return parteb8; }
            set { parteb8 = value; }
        }
        public ScrollViewer ParteB9
        {
            get { return parteb9; }
            set { parteb9 = value; }
        }
        public ScrollViewer ParteB10
        {
            get { return parteb10; }
            set { parteb10 = value; }
        }
        public ScrollViewer ParteB11
        {
            get { return parteb11; }
            set { parteb11 = value; }
        }
        public ScrollViewer ParteB12
        {
            get { return parteb12; }
            set { parteb12 = value; }
        }
        public ScrollViewer ParteB13
        {
            get { return parteb13; }
            set { parteb13 = value; }
        }
        public UCDatiFiscali()
        {
            // Loads the markup and assigns the named elements, including the parteb fields. Until
            // this returns, those fields are null.
            InitializeComponent();
        }
    }
}
