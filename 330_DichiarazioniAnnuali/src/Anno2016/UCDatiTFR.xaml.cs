/*
 * WPF user control that exposes one ScrollViewer, part F0, through a public read/write property;
 * the constructor only loads its markup.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiTFR.xaml
    /// </summary>
    public partial class UCDatiTFR : UserControl
    {
        public ScrollViewer ParteF0
        {
            get
            { return partef0; }
            set
            { partef0 = value; }
        }

        public UCDatiTFR()
        {
            InitializeComponent();
        }

    }
}
