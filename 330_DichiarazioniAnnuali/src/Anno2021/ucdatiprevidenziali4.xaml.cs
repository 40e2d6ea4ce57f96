/*
 * Code-behind for a section panel with no logic beyond its constructor, which loads the XAML
 * layout; named elements are null before that call.
 */
using System.Windows;
using System.Windows.Controls;
using ControlliTelematici.ControlliModelli.Anno2019;
using Controlli;
using ControlliTelematici.ControlliModelli.Anno2019.ModelloAccorpato.GruppoH;
using ControlliTelematici;
using ControlliTelematici.Sezioni;


namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiPrevidenziali4 : UserControl
    {
        #region Costruttore
        public UCDatiPrevidenziali4()
        {
            InitializeComponent();
        }

        #endregion
    }
}
