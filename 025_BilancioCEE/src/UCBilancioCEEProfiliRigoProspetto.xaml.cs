/*
 * Row view for a prospetto within a profile, sharing BilancioCEEVVM with the other views. Its
 * checkboxes switch the prospetto whose id is in the Tag on or off, but only while
 * swCaricoProspetti is true. The introduction, comment and conformity buttons pass their Tag id to
 * the Modifica methods without the NI suffix, unlike the note rows.
 */
using BilancioCEE.Model;
using Controlli;
using System;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProfiliRigoProspetto.xaml
    /// </summary>
    public partial class UCBilancioCEEProfiliRigoProspetto : UserControl
    {
        VVModel.BilancioCEEVVM model = null;
        public UCBilancioCEEProfiliRigoProspetto()
        {
        }
        public UCBilancioCEEProfiliRigoProspetto(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void cbxRichiesto_Checked(object sender, RoutedEventArgs e)
        {
            // Checked and Unchecked fire for changes made through bindings as well as for clicks.
            // The flag decides which changes reach AttivaDisattivaProspetto.
            if (model.swCaricoProspetti)
            {
                Controlli.CheckBox cbx = (Controlli.CheckBox)sender;
                // A missing Tag converts to id 0; non-numeric text throws.
                int idProspetto = Convert.ToInt32(cbx.Tag);
                model.AttivaDisattivaProspetto(true, idProspetto);
            }
        }
        private void cbxRichiesto_Unchecked(object sender, RoutedEventArgs e)
        {
            if (model.swCaricoProspetti)
            {
                Controlli.CheckBox cbx = (Controlli.CheckBox)sender;
                int idProspetto = Convert.ToInt32(cbx.Tag);
                model.AttivaDisattivaProspetto(false, idProspetto);
            }
        }

        private void BtnIntroduzione_Click(object sender, RoutedEventArgs e)
        {
            Controlli.Button bt = (Controlli.Button)sender;
            // Uses the same Tag-to-int conversion as the checkboxes.
            model.ModificaIntroduzione(Convert.ToInt32(bt.Tag));
        }
        private void BtnProspetto_Click(object sender, RoutedEventArgs e)
        {
        }        
        private void BtnCommento_Click(object sender, RoutedEventArgs e)
        {
            Controlli.Button bt = (Controlli.Button)sender;
            model.ModificaCommento(Convert.ToInt32(bt.Tag));
        }
        private void BtnConformita_Click(object sender, RoutedEventArgs e)
        {
            Controlli.Button bt = (Controlli.Button)sender;
            model.ModificaConformita(Convert.ToInt32(bt.Tag));
        }
    }
}
