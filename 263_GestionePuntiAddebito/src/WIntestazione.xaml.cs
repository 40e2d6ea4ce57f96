/*
 * Lets the user pick, edit or create the holder (Intestatario) of the current till, which is kept
 * in ParametriGestioneCorrente.CassaCorrente on the shared model. The combo cbrIntestazione holds
 * IdAnagraficaIntestatario. Each change of selection reloads the full Intestatario record from
 * that id through GestioneAnagraficaProvider. The add and edit buttons open WPFNuovaAnagrafica as
 * a modal editor, while OK and Cancel close this window with DialogResult true or false.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using GestionePuntiAddebito.VVModel;
using GestionePuntiAddebito.Model;
using GestioneAnagrafica.Model;
using Libreria.Model;
using System.Windows.Controls.Primitives;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Interaction logic for WIntestazione.xaml
    /// </summary>
    public partial class WIntestazione : Window
    {
        private GestionePuntiAddebitoVVM model;
        public WIntestazione(GestionePuntiAddebitoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void ComboRicerca_ModificaClickedEvent(object sender, EventArgs e)
        {
            // Editing needs a selected holder; with no id the button does nothing.
            if (!model.ParametriGestioneCorrente.CassaCorrente.IdAnagraficaIntestatario.HasValue) return;
            WPFNuovaAnagrafica wpfnuovaanagrafica = new WPFNuovaAnagrafica(GestioneAnagraficaProvider.GetAnagrafica(model.ParametriGestioneCorrente.CassaCorrente.IdAnagraficaIntestatario.Value));
            // The edit opens in TipoClifor mode 0 with client/supplier registration switched off,
            // while the add path below uses mode 2.
            wpfnuovaanagrafica.TipoClifor = 0;
            wpfnuovaanagrafica.swAbilitaRegistraClifor = false;
            wpfnuovaanagrafica.ShowDialog();
        }

        private void ComboRicerca_AggiungiClickedEvent(object sender, EventArgs e)
        {
            WPFNuovaAnagrafica wpfnuovaanagrafica = new WPFNuovaAnagrafica();
            wpfnuovaanagrafica.TipoClifor = 2;
            wpfnuovaanagrafica.ShowDialog();
            // A cancelled editor leaves the list and the till unchanged.
            if (wpfnuovaanagrafica.DialogResult == false) return;
            model.ListaIntestatari.Add(wpfnuovaanagrafica.AnagraficaCorrente);
            // Reassigning ItemsSource makes the combo show the new entry; the id and the object
            // are then both set, so they match without waiting for the selection event.
            this.cbrIntestazione.ItemsSource = model.ListaIntestatari;
            model.ParametriGestioneCorrente.CassaCorrente.IdAnagraficaIntestatario = wpfnuovaanagrafica.AnagraficaCorrente.Id;
            model.ParametriGestioneCorrente.CassaCorrente.Intestatario = wpfnuovaanagrafica.AnagraficaCorrente;
            if (wpfnuovaanagrafica.swRegistraClifor)
            {
                Clifor clifor = new Clifor();
                GestioneDB.CopiaProprieta<ClientiFornitori, Clifor>(wpfnuovaanagrafica.CliforCorrente, clifor);
            }
        }

        private void Intestatario_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // Clearing the id also clears the holder object, so the id and the loaded record never
            // disagree.
            if (model != null && model.ParametriGestioneCorrente.CassaCorrente != null)
            {
                if (model.ParametriGestioneCorrente.CassaCorrente.IdAnagraficaIntestatario.HasValue)
                {
                    model.ParametriGestioneCorrente.CassaCorrente.Intestatario = GestioneAnagraficaProvider.GetAnagrafica(model.ParametriGestioneCorrente.CassaCorrente.IdAnagraficaIntestatario.Value);
                }
                else
                {
                    model.ParametriGestioneCorrente.CassaCorrente.Intestatario = null;
                };
            }
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cbrIntestazione.Focus();
        }
    }
}
