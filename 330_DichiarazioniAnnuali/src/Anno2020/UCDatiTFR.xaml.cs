/*
 * Hosts the TFR view, exposing its scroll region through ParteF0, with an inherited DataContext.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using DichiarazioniAnnuali.VVModel;
using static DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiEditor;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCDatiTFR.xaml
    /// </summary>
    public partial class UCDatiTFR : UserControl
    {
        /// <summary>
        /// Assigning replaces only the field, not the displayed element.
        /// </summary>
        public ScrollViewer ParteF0 { get => partef0; set => partef0 = value; }

        public UCDatiTFR()
        {
            InitializeComponent();
        }
    }
}
