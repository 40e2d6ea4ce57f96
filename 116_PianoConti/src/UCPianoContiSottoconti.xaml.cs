/*
 * Edit control for a sottoconto under the current mastro and conto. On load it sets Precaricato
 * and Tipo by the same rule as the conto control, fills the mastro and conto headers, and looks up
 * the linked scheda contabile; the lookup runs again whenever cmbSottoconto's selection changes.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

using PianoConti.VVModel;
using PianoConti.Model;
using LibreriaContabilita.Model;

namespace PianoConti
{
    public partial class UCPianoContiSottoconti
    {
        private PianoContiVVM model = null;
        public UCPianoContiSottoconti(PianoContiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            model.UCPCSO = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.Precaricato = false;
            if (model.ItemCorrente != null)
            {
                if (model.ItemCorrente.Precaricato==null || model.ItemCorrente.Precaricato==false || Libreria.InfoGlobali.ModalitaDebug==true)
                    model.Precaricato = true;

                model.ItemCorrente.Tipo = model.MastroCorrente.Tipo ;
            }

            txtMastro.Content = "Mastro: " + model.MastroCorrente.Codice.ToString() + " " + model.MastroCorrente.Descrizione;
            txtConto.Content = "Conto: " + model.ContoCorrente.Codice.ToString() + " " + model.ContoCorrente.Descrizione;

            LeggiSottoconto();
        }

        private void cmbSottoconto_AggiungiClickedEvent(object sender, EventArgs e)
        {
            // Aggiungi acts only when the item's Id is 0 and Modifica below only when it is
            // nonzero, so the two never both act on the same item.
            if (model.ItemCorrente.Id == 0)
                model.AggiungiSchedaContabile();
        }

        private void cmbSottoconto_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            LeggiSottoconto();
        }
        private void LeggiSottoconto()
        {
            // Starts from an empty scheda, so a missing or zero IdSchedeContabili leaves a blank
            // one rather than the previous entry.
            model.SchedaContabiliCorrente = new LibreriaContabilita.Model.Schedecontabili();
            if (model.ItemCorrente != null && Libreria.FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.IdSchedeContabili) == false)
            {
                // First throws if ListaSottoconti has no entry with that Id.
                model.SchedaContabiliCorrente = model.ListaSottoconti.First(x => x.Id == model.ItemCorrente.IdSchedeContabili);

                // Tipo "E" selects ListaNaturaE; any other Tipo selects ListaNaturaPO.
                if (model.SchedaContabiliCorrente.Tipo != "E")
                    model.ListaNatura = model.ListaNaturaPO;

                if (model.SchedaContabiliCorrente.Tipo == "E")
                    model.ListaNatura = model.ListaNaturaE;
            }
        }

        private void cmbSottoconto_ModificaClickedEvent(object sender, EventArgs e)
        {
            if (model.ItemCorrente.Id != 0)
                model.ModificaSchedaContabile();
        }

    }
}
