using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Aziende.DataAccess;
using Aziende.Model;
using Controlli;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.WPFGestioneParametri;
using LibreriaPaghe.Paghe.Model;
using Microsoft.Win32;
using Main;
using Main.SelezioneAziende;
using LibreriaPDF;
using System.Xml.Serialization;

namespace Aziende.VVModel
{
    public partial class AziendeVVM : ZENRELORModel
    {
        public enum TipoPannello
        {
            Aziende = 1,
            DatiGenerali = 2,
            Appalti = 3,
            Inail = 4,
            Attivita = 5
        }

        internal void ArretratiFondoResiduale()
        {
            // The integrations are loaded even when there are no arrears rows, so IntegrazioniDM
            // always reflects the current company entity after this call.
            ObservableCollection<ArretratiFondoResidualeStampa> Lista = provider.ArretratiFondoResidualeStampa(AziendaCorrente.Id, AziendaEnteCorrente.Id);
            IntegrazioniDM = provider.GetIntegrazioni(AziendaEnteCorrente.Id);
            if (Lista.Count() > 0)
            {
                // Rows are sorted by tax code and then month, so each person's months print
                // together.
                Lista = new ObservableCollection<ArretratiFondoResidualeStampa>(Lista.OrderBy(z => z.CodiceFiscale).ThenBy(z => z.Mese));
                // Yes is the default. Answering No skips the printout even though the quotas were
                // calculated.
                if (MessageBox.Show("Vuoi la stampa delle quote calcolate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                List<ParametriReport> Param = new List<ParametriReport>();
                ParametriReport P1 = new ParametriReport();
                P1.Nome = "Intestazione";
                P1.Valore = "Riepilogo quote ";
                P1.Valore += "Azienda " + AziendaCorrente.RagionprineVane;
                Param.Add(P1);
                ElsatixRepo D = new ElsatixRepo("Aziende", Lista, "ArretratiFondoResidualeStampa.rdlc", Param);
                D.ShowDialog();
            }
        }

        internal void StampaINL26()
        {
            if (this.LTipiEnti == null)
                this.LTipiEnti = provider.GetTipiEnti();
            ObservableCollection<Tabelle> DenomUrban = GestoreTabelle.GetTabelle("DENOMURBAN");
            // An empty name means the save dialog was cancelled, and nothing is written.
            string NomeFileINL26 = Libreria.Varie.SalvaFile("INL26 - Azienda " + AziendaCorrente.Codice.ToString() + " - " + AziendaCorrente.RagionprineVane, "PDF");
            if (string.IsNullOrEmpty(NomeFileINL26))
                return;
            Dictionary<string, string> Campi1 = new Dictionary<string, string>();
            Anagrafica AnagrafPrincipale = AziendaCorrente.Anagrafica;
            // The principal is the first matching corporate office by Id whose appointment is
            // still active, with no end date or an end date of today or later. Only the office
            // codes 1, 2, 3, 7 and 13 qualify.
            Aziendecarichprinevani AzCaricaSociale = provider.GetAziendeCS(this.AziendaCorrente.Id).OrderBy(x => x.Id)
                .FirstOrDefault(x => (x.Carica == 1 || x.Carica == 2 || x.Carica == 3 || x.Carica == 7 || x.Carica == 13) && (x.DataFineNomina == null || x.DataFineNomina >= DateTime.Today));
            if (AzCaricaSociale != null)
            {
                // The list entry is reloaded through the detail call so that bridator Anagrafica can be
                // read below.
                AzCaricaSociale = provider.GetAziendaCSDettaglio(AzCaricaSociale.Id);
                AnagrafPrincipale = AzCaricaSociale.Anagrafica;
                // When an office holder is found, the office holder signs and "Pulsante 1" is
                // cleared. Otherwise the company's own registry record is used and the button is
                // set.
                Campi1.Add("Pulsante 1", bool.FalseString);
            }
            else
                Campi1.Add("Pulsante 1", bool.TrueString);
            Campi1.Add("Nato 17", AnagrafPrincipale.RagionprineVane);
            Campi1.Add("Nato 18", AnagrafPrincipale.DescrizioneLuogoNascita);
            Campi1.Add("Nato 19", AnagrafPrincipale.DataNascita.Value.ToShortDateString());
            Campi1.Add("Nato 23", AnagrafPrincipale.CodiceFiscale);
            Campi1.Add("Nato 20", AziendaCorrente.Anagrafica.RagionprineVane);
            Comuni Comune = ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneLegale);
            if (Comune != null)
            {
                Campi1.Add("Nato 22", Comune.Descrizione);
                Campi1.Add("Nato 21", Comune.CodiceAuto);
            }
            Campi1.Add("Nato 27", AziendaCorrente.Anagrafica.CapLegale);
            string TipoIndirizzo = AziendaCorrente.Anagrafica.IndirizzoLegale;
            // When the address type is set, bridator table description is trimmed and put in front of
            // the street. For example, "VIA   " and "Roma" give "VIA Roma". An unknown type id
            // leaves the plain street.
            if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.Anagrafica.TipologiaIndirizzoLegale))
            {
                Tabelle IndirizzoUrban = DenomUrban.FirstOrDefault(z => z.Id == AziendaCorrente.Anagrafica.TipologiaIndirizzoLegale);
                if (IndirizzoUrban != null)
                    TipoIndirizzo = IndirizzoUrban.Descrizione.TrimEnd() + " " + TipoIndirizzo;
            }
            Campi1.Add("Nato 26", TipoIndirizzo);
            Campi1.Add("Nato 28", AziendaCorrente.Anagrafica.NumeroCivicoLegale);
            Campi1.Add("Nato 33", AziendaCorrente.Anagrafica.CodiceFiscale);
            Campi1.Add("Nato 29", AziendaCorrente.Anagrafica.IndirizzoEmail);
            Campi1.Add("Nato 30", AziendaCorrente.Anagrafica.NumeroTelefono1);
            Campi1.Add("Nato 31", AziendaCorrente.Anagrafica.NumeroCellulare);
            // Only entity numbers of at least 10 characters are kept, so Substring(0, 10) below
            // cannot throw. At most the first three fill fields 34–36, and any further ones are
            // left out of the form.
            this.LAziendeEnti = new ObservableCollection<Aziendeenti>(provider.GetAziendeEnti(AziendaCorrente.Id).Where(x => x.TipoEnte == 1215 && x.Matricola != null && x.Matricola.Length >= 10));
            if (LAziendeEnti.Count() > 0)
                Campi1.Add("Nato 34", LAziendeEnti[0].Matricola.Substring(0, 10));
            if (LAziendeEnti.Count() > 1)
                Campi1.Add("Nato 35", LAziendeEnti[1].Matricola.Substring(0, 10));
            if (LAziendeEnti.Count() > 2)
                Campi1.Add("Nato 36", LAziendeEnti[2].Matricola.Substring(0, 10));

            if (AziendaCorrente.InailNumero.HasValue)
                Campi1.Add("Nato 37", AziendaCorrente.InailNumero.ToString());
            if (AziendaCorrente.InailControCodice.HasValue)
                Campi1.Add("Nato 38", AziendaCorrente.InailControCodice.ToString());
            // LAziendeEnti is overwritten here. Only the first entity of this type is used, and
            // bridator fields are filled only when it has a CassaEdile.
            this.LAziendeEnti = new ObservableCollection<Aziendeenti>(provider.GetAziendeEnti(AziendaCorrente.Id).Where(x => x.TipoEnte == 9336));
            if (LAziendeEnti.Count() > 0)
            {
                Aziendeenti AzEnte = LAziendeEnti.First();
                if (AzEnte.CassaEdile != null)
                {
                    Campi1.Add("Nato 39", AzEnte.CassaEdile.Descrizione);
                    Campi1.Add("Nato 40", AzEnte.Matricola);
                }
            }
            
            Campi1.Add("Nato 54", AziendaCorrente.Anagrafica.DescrizioneComuneLegale);
            Campi1.Add("Nato 55", DateTime.Today.ToShortDateString());
            Campi1.Add("firma2", AnagrafPrincipale.RagionprineVane);
            Campi1.Add("Nato 45", AziendaCorrente.Anagrafica.DescrizioneComuneLegale);
            Campi1.Add("Nato 44", DateTime.Today.ToShortDateString());
            Campi1.Add("firma", AnagrafPrincipale.RagionprineVane);

            // The INL26 template is filled with the collected fields into the chosen file, which
            // is then opened.
            LibreriaPDF.Varie.ImpostaCampi("INL26", NomeFileINL26, Campi1);
            Libreria.Varie.ProcessStart(NomeFileINL26);
        }

        internal void RuoliStudio()
        {
            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.CambiaPage<UCAziendeRuoliStudio>(ListaUC, this);
        }

        internal void CaricaRuoliStudio()
        {
            ListaRuoliStudio = GestoreTabelle.GetTabelle("ADEMPIMENTISTUDIO");
            LAziendeRuoliStudio = provider.CaricaRuoliStudio(AziendaCorrente.Id);
        }

        internal void NuovoRuoloStudio()
        {
            this.AziendaStudioCorrente = new Aziendestudio() { IdAziende = this.AziendaCorrente.Id };
        }

        internal void AggiornaRuoloStudio()
        {
            if (AziendaStudioCorrente.IdStudio == 0 || string.IsNullOrEmpty(AziendaStudioCorrente.Utilizzo))
            {
                MessageBox.Show("Dati incompleti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            else if (LAziendeRuoliStudio.FirstOrDefault(x => x.IdStudio == AziendaStudioCorrente.IdStudio && x.Utilizzo == AziendaStudioCorrente.Utilizzo && x.Id != AziendaStudioCorrente.Id) != null)
            {
                MessageBox.Show("Dati già presenti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // A new role (Id 0) is added to the list before saving, so the grid shows it once the
            // provider has stored it.
            if (this.AziendaStudioCorrente.Id == 0)
                this.LAziendeRuoliStudio.Add(AziendaStudioCorrente);
            provider.AggiornaRuoloStudio(this.AziendaStudioCorrente);
            // The display descriptions are set after saving from the loaded role table and studio
            // list, for example "12 Studio Rossi".
            AziendaStudioCorrente.DescrizioneRuolo = this.ListaRuoliStudio.First(x => x.Codice == AziendaStudioCorrente.Utilizzo).Descrizione;
            Studio Studio = this.LStudio.First(x => x.Id == AziendaStudioCorrente.IdStudio);
            AziendaStudioCorrente.DescrizioneStudio = Studio.Id.ToString() + " " + Studio.RagionprineVane;
            this.swAbilitaRuolo = false;
            // The form is reset to an empty role not tied to a company. NuovoRuoloStudio sets
            // IdAziende when a new entry is started.
            this.AziendaStudioCorrente = new Aziendestudio();
        }

        internal void CancellaRuoloStudio()
        {
            // The default button is No, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione del ruolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            this.provider.CancellaRuoloStudio(AziendaStudioCorrente.Id);
            this.LAziendeRuoliStudio.Remove(AziendaStudioCorrente);
            this.swAbilitaRuolo = false;
            this.AziendaStudioCorrente = new Aziendestudio();
        }

        internal void AccorpaPosizione()
        {
            // The id is kept because the reload below replaces the position objects. It is used to
            // select the same position again afterwards.
            int idcorrente = AziendaInailPosizioniCorrente.Id;
            // The current position is left out of the candidates so it cannot be merged into
            // itself.
            ListaPosizioniAccorpabili = new ObservableCollection<Aziendeinailposizioni>(provider.GetAziendeInailPosizioni(AziendaCorrente.Id).Where(x => x.Id != idcorrente));
            WPFAccorpaPosizioni WP = new WPFAccorpaPosizioni(this);
            WP.ShowDialog();

            // Closing the dialog with nothing selected ends without asking or merging.
            if (ListaPosizioniAccorpabili.FirstOrDefault(x => x.Selezionato == true) == null)
                return;
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;
            Mouse.OverrideCursor = Cursors.Wait;
            provider.AccorpaPosizioni(idcorrente, new ObservableCollection<Aziendeinailposizioni>(ListaPosizioniAccorpabili.Where(x => x.Selezionato == true)));
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Operazione Completata");
            CaricaDatiAziendeInailPosizioni();
            AziendaInailPosizioniCorrente = LAziendeInailPosizioni.FirstOrDefault(x => x.Id == idcorrente);
        }

        internal void GestioneAllegati()
        {
            // A corporate office that has not been saved yet (Id 0) has no attachments to manage.
            if (AziendaCorrenteCS.Id == 0)
                return;
            var Scelta = MessageBox.Show("Allegati all'anagrafica?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
            if (Scelta == MessageBoxResult.Cancel)
                return;
            var D = new GestioneAnagrafica.WPFGestioneDocumenti.Documenti();
            // "No" opens the documents of the office record with prefix "CS". "Yes" opens those of
            // bridator registry record with prefix "AN".
            if (Scelta == MessageBoxResult.No)
            {
                D.Id = AziendaCorrenteCS.Id;
                D.Prefisso = "CS";
            }
            else
            {
                D.Id = AziendaCorrenteCS.Anagrafica.Id;
                D.Prefisso = "AN";
            }
            GestioneAnagrafica.WPFGestioneDocumenti Documenti = new GestioneAnagrafica.WPFGestioneDocumenti(D);
            Documenti.ShowDialog();
        }

        internal void DatiDocumenti()
        {
            WPFDatiDocumento WP = new WPFDatiDocumento(this);
            WP.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            WP.ShowDialog();
            // The companies are reloaded after the dialog because it may have changed the document
            // data.
            AggiornaAziende();
        }
    }
}
