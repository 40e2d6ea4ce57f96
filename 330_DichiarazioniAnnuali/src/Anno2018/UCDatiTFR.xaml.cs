/*
 * Exposes the partef0 scroll viewer to hosting code; the rest of this user control is defined by
 * its XAML.
 */
using System.Windows;
using DichiarazioniAnnuali.VVModel;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCDatiTFR.xaml
    /// </summary>
    public partial class UCDatiTFR : UserControl
    {
        #region dati
        /// <summary>
        /// Gets or sets only the partef0 field reference, so setting it does not change the
        /// displayed element tree.
        /// </summary>
        public ScrollViewer ParteF0 { get => partef0; set => partef0 = value; }
        #endregion

        public UCDatiTFR()
        {
            InitializeComponent();
        }
    }
}
