/*
 * Loads a TFR data layout and exposes its one scroll area as ParteF0 to outside code.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Markup;

namespace DichiarazioniAnnuali.Anno2021
{
    /// <summary>
    /// Logica di interazione per UCDatiTFR.xaml
    /// </summary>
    public partial class UCDatiTFR : UserControl
    {
        /// <summary>
        /// The setter swaps the field reference only, not the displayed element.
        /// </summary>
        public ScrollViewer ParteF0 { get => partef0; set => partef0 = value; }
        public UCDatiTFR()
        {
            InitializeComponent();
        }
    }
}
