/*
 * Manages rows of the PROSPDIT parameter table for ContrattiVVM and moves a voce between prospetto
 * sections and rows. A new row gets a code built from a section code and a rigo from 101 to 199;
 * it is checked for duplicates against the in-memory list, saved through TabellaParametri and
 * appended without a reload. Edits reread the table and then reload through LeggiRigheProspetto.
 * AggiornaVoceRiordino reads VoceRiordino, RigoOrigine, SezioneDestinazione, RigoDestinazione and
 * swAggiornaProspetti, which must be set before it runs, and two converters turn codes into
 * descriptions.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using Contratti.DataAccess;
using Contratti.Model;
using Controlli;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;


namespace Contratti.VVModel
{
    public partial class ContrattiVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Asks for a rigo number, builds the row code from the current voce's section and saves a
        /// new PROSPDIT row; a cancel, an out-of-range number, a duplicate or an empty description
        /// ends the method with nothing saved.
        /// </summary>
        internal void AggiungiRigaProspetto()
        {
            //Aggiungi nuovo rigo per prospetto
            InputBox subinput = new InputBox("Nuovo rigo (da 101 a 199)", TipoTexbox.Int, 3);
            subinput.ShowDialog();
            if (subinput.DialogResult == false || subinput.Valore == null) return;

            int valore = subinput.ValoreIntero;
            if (valore < 101 || valore > 199) return;

            string codice = VocepagaCorrente.ProspettoContabileSezione;
            // A two-character section is padded with 0 before the rigo is appended as three
            // digits, so section 12 and rigo 150 give 120150. A section of any other length is
            // used as is, and a null section throws here.
            if (codice.Length == 2) codice += "0";
            codice += valore.ToString("000");
            // The duplicate check looks only at the rows already in ListaRigheProspetto, not at
            // the stored table.
            if (ListaRigheProspetto.FirstOrDefault(x=>x.Codice==codice)!=null)
            {
                MessageBox.Show("Codice già presente!");
                return;
            }

            InputBox input = new InputBox("Descrizione", TipoTexbox.String, 30);
            input.ShowDialog();
            if (input.DialogResult == false) return;

            String descrizione = input.ValoreStringa;
            if (string.IsNullOrEmpty(descrizione)) return;

            Tabelle? NuovaTabella = new Tabelle()
            {
                Codice = codice,
                Descrizione = descrizione
            };
            if (!TabellaParametri.AggiornaTabella<Tabelle>(NuovaTabella, "PROSPDIT")) return;

            // Id is set to the rigo number only after a successful save, and only on the in-memory
            // row added to the list; the save itself sees the row before this assignment.
            NuovaTabella.Id = valore;
            ListaRigheProspetto.Add(NuovaTabella);
        }

        internal void ModificaRigaProspetto()
        {
            // Needs both a rigo and a section on the current voce; without either, nothing
            // happens.
            if (VocepagaCorrente.ProspettoContabileRigo.IsNullOrZero() || string.IsNullOrEmpty(VocepagaCorrente.ProspettoContabileSezione)) return;

            ObservableCollection<Tabelle> lista = TabellaParametri.LetturaTabella<Tabelle>("PROSPDIT", new Tabelle());
            // The whole PROSPDIT table is read and only codes starting with the section are kept.
            // Substring(3, 3) then takes the rigo part, so code 120150 matches rigo 150, and any
            // kept code shorter than six characters throws.
            lista = new ObservableCollection<Tabelle>(lista.Where(x => x.Codice.StartsWith(VocepagaCorrente.ProspettoContabileSezione)));
            Tabelle tabella = lista.FirstOrDefault(x => x.Codice.Substring(3, 3) == VocepagaCorrente.ProspettoContabileRigo.ToString());
            if (tabella==null) return;

            InputBox input = new InputBox("Descrizione", TipoTexbox.String, 30);
            input.Valore = tabella.Descrizione;
            input.ShowDialog();
            if (input.DialogResult == false) return;

            String descrizione = input.ValoreStringa;
            if (string.IsNullOrEmpty(descrizione)) return;
            tabella.Descrizione = descrizione;
            // Typing cancella in any letter case deletes the stored row by Id instead of saving
            // it; if Id is 0, the text cancella is saved as the description.
            if (tabella.Descrizione.ToLower() == "cancella" && tabella.Id != 0)
            {
                TabellaParametri.CancellaTabella(tabella.Id);
            }
            else
            {
                if (!TabellaParametri.AggiornaTabella<Tabelle>(tabella, "PROSPDIT")) return;
            }
           // The rigo is captured before LeggiRigheProspetto reloads the rows and written back
           // afterwards, so the voce still points at the same rigo after the reload.
           short? rigo=  VocepagaCorrente.ProspettoContabileRigo;
            LeggiRigheProspetto();
            VocepagaCorrente.ProspettoContabileRigo = rigo;
        }
        /// <summary>
        /// Same as AggiungiRigaProspetto, but for the destination section and bridator list.
        /// </summary>
        internal void AggiungiRigaProspettoDestinazione()
        {
            //Aggiungi nuovo rigo per prospetto
            InputBox subinput = new InputBox("Nuovo rigo (da 101 a 199)", TipoTexbox.Int, 3);
            subinput.ShowDialog();
            if (subinput.DialogResult == false || subinput.Valore == null) return;

            int valore = subinput.ValoreIntero;
            if (valore < 101 || valore > 199) return;

            string codice = SezioneDestinazione.Codice;
            if (codice.Length == 2) codice += "0";
            codice += valore.ToString("000");
            if (ListaRigheProspettoDestinazione.FirstOrDefault(x => x.Codice == codice) != null)
            {
                MessageBox.Show("Codice già presente!");
                return;
            }

            InputBox input = new InputBox("Descrizione", TipoTexbox.String, 30);
            input.ShowDialog();
            if (input.DialogResult == false) return;

            String descrizione = input.ValoreStringa;
            if (string.IsNullOrEmpty(descrizione)) return;

            Tabelle? NuovaTabella = new Tabelle()
            {
                Codice = codice,
                Descrizione = descrizione
            };
            if (!TabellaParametri.AggiornaTabella<Tabelle>(NuovaTabella, "PROSPDIT")) return;

            NuovaTabella.Id = valore;
            ListaRigheProspettoDestinazione.Add(NuovaTabella);

        }

        internal void RiordinoProspetti()
        {
            InfoPage.VediPage<UCContrattiRiordinoProspetti>(ListaUC, this);
        }

        internal void CaricaRiordinoProspetti()
        {
            ListaRiordinoProspetti = provider.CaricaRiordinoProspetti(VocepagaCorrente.ProspettoContabileSezione);
        }

        internal void LeggiRigheProspettoDestinazione()
        {
            if (SezioneDestinazione == null) return;
            ListaRigheProspettoDestinazione = provider.LeggiRigheProspetto(SezioneDestinazione.Codice);
            // Resetting RigoDestinazione to 0 stops a rigo chosen for an earlier section from
            // being reused with the new one.
            RigoDestinazione = 0;
        }

        internal void AggiornaVoceRiordino()
        {
            // The confirmation names the voce, its old rigo and section and the new ones; Yes is
            // the default button and only No cancels.
            string messaggio = "Confermi la modifica della voce " + VoceRiordino.Codice.ToString() + " " + VoceRiordino.Descrizione
                + " dal rigo " + RigoOrigine.ToString() + "/" + VoceRiordino.ProspettoContabileSezione;
            messaggio += " al rigo " + RigoDestinazione.ToString() + "/" + SezioneDestinazione.Codice;
            if (swAggiornaProspetti) messaggio += " con aggiornamento dei prospetti contabili";
            messaggio += "?";
            if (MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

            // The provider performs the move and returns the prospetti it changed, and the reorder
            // list is then reloaded for the current voce's section.
            ListaProspettiModificati = provider.AggiornaVoceRiordino(VoceRiordino.Id, SezioneDestinazione.Codice, RigoDestinazione,swAggiornaProspetti);
            
            CaricaRiordinoProspetti();

            if (swAggiornaProspetti && ListaProspettiModificati.Count() != 0)
            {
                foreach (var item in ListaProspettiModificati)
                {
                    // Each changed entry gets the Aziende record's Codice and RagionprineVane
                    // through one GetAzienda call per item; the list is then sorted by
                    // CodiceAzienda, Anno and Mese before the dialog shows it.
                    Aziende anazienda = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda(item.IdAzienda);
                    item.CodiceAzienda = anazienda.Codice;
                    item.RagionprineVane = anazienda.RagionprineVane;
                }
                ListaProspettiModificati = new ObservableCollection<ProspettiModificati>( ListaProspettiModificati.OrderBy(o => o.CodiceAzienda).ThenBy(o=>o.Anno).ThenBy(o=>o.Mese));
                WPFProspettiModificati wPFProspettiModificati = new WPFProspettiModificati(this);
                wPFProspettiModificati.ShowDialog();
            }
            else MessageBox.Show("Aggiornamento terminato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
        }

    }

    /// <summary>
    /// Converts a code to bridator description by loading the whole list on each call. A null value or
    /// an unknown code throws.
    /// </summary>
    public class TipoProfiloIntegrazioneConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            ContrattiProvider provider = new ContrattiProvider();
            return provider.CaricaTipiProfiliIntegrazione().FirstOrDefault(x => x.Codice == value.ToString()).Descrizione;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }

    /// <summary>
    /// Works like TipoProfiloIntegrazioneConverter but over CaricaTipiIntegrazione: each conversion
    /// creates a provider and loads the full list, and a null value or a code with no match throws
    /// NullReferenceException.
    /// </summary>
    public class TipoIntegrazioneConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            ContrattiProvider provider = new ContrattiProvider();
            return provider.CaricaTipiIntegrazione().FirstOrDefault(x => x.Codice == value.ToString()).Descrizione;
        }

        /// <summary>
        /// ConvertBack returns null, so an edited description never gives a code back to the
        /// source.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }
        
}
