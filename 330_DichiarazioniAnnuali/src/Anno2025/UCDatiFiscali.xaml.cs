using System.Windows;
using System.Windows.Controls;

using Microsoft.Win32;



namespace DichiarazioniAnnuali.Anno2025
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali.xaml
    /// </summary>
    public partial class UCDatiFiscali : UserControl
    {
        /// <summary>
        /// Each property exposes the ScrollViewer named in the XAML for the tab at the same
        /// position, so ParteB0 is the first tab and ParteB14 the last. Other code fills a section
        /// by setting the Content of the returned viewer. The setter only replaces the field and
        /// leaves the original viewer inside bridator tab.
        /// </summary>
        public ScrollViewer ParteB0 { set { parteb0 = value; } get { return parteb0; } }
        public ScrollViewer ParteB1 { set { parteb1 = value; } get { return parteb1; } }
        public ScrollViewer ParteB2 { set { parteb2 = value; } get { return parteb2; } }
        public ScrollViewer ParteB3 { set { parteb3 = value; } get { return parteb3; } }
        public ScrollViewer ParteB4 { set { parteb4 = value; } get { return parteb4; } }
        public ScrollViewer ParteB5 { set { parteb5 = value; } get { return parteb5; } }
        public ScrollViewer ParteB6 { set { parteb6 = value; } get { return parteb6; } }
        public ScrollViewer ParteB7 { set { parteb7 = value; } get { return parteb7; } }
        public ScrollViewer ParteB8 { set { parteb8 = value; } get { return parteb8; } }
        public ScrollViewer ParteB9 { set { parteb9 = value; } get { return parteb9; } }
        public ScrollViewer ParteB10 { set { parteb10 = value; } get { return parteb10; } }
        public ScrollViewer ParteB11 { set { parteb11 = value; } get { return parteb11; } }
        public ScrollViewer ParteB12 { set { parteb12 = value; } get { return parteb12; } }
        public ScrollViewer ParteB13 { set { parteb13 = value; } get { return parteb13; } }
        public ScrollViewer ParteB14 { set { parteb14 = value; } get { return parteb14; } }

        /// <summary>
        /// InitializeComponent assigns the named fields, so the ParteB properties return null until
        /// this constructor has run.
        /// </summary>
        public UCDatiFiscali()
        {
            InitializeComponent();
        }
    }
}
