/*
 * Handles the per-year records of the current employment relationship and the page that builds a
 * list of employees for Unilav. The yearly part shares RapportoDatiAnnuali, ListaAnniDatiAnnuali,
 * AnnoCorrente and RapportoDatoAnnualeCorrente; after every save or delete, caricadatiannuali
 * reloads them and then getdatoannualecorrente picks the record for AnnoCorrente. GestioneUnilav
 * opens the page, creates its commands and loads its defaults. CaricaDatiUnilav then builds
 * candidates by Unilav type, shows them in a selection dialog and adds the chosen ones to the
 * list. EsciPageUnilav empties the list, disposes the commands and goes back to the employment
 * relationship page.
 */
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using RapportiLavoro.DataAccess;
using RapportiLavoro.Model;
using RapportiLavoro.Unilav;
using GestioneAnagrafica.VVModel;
using System.Collections.Generic;
using Libreria;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using Controlli.Command;
using System.Xml.Serialization;
using System.Linq;
using System;
using Main;
using static Libreria.GestionePagine;
using Controlli.Exceptions;
using RapportiLavoro.Unilav.xsd;
using Controlli;
using PDFEmail;
using LibreriaPaghe.Model;
using Newtonsoft.Json;
using LibreriaPaghe.DataAccess;
using LibreriaPaghe.VVModel;
using Libreria.DataAccess;
using LibreriaPaghe.Unipolsai;
using PDFLibreria;
using Libreria.PDF;
using iText.Kernel.Cf;
using iText.Kernel.Utils;
using iText.Layout.Font;
using iText.Kernel.Pdf.Annot;
using LibreriaFormulario.Model;
using LibreriaPDFVerticale;
using static RapportiLavoro.VVModel.RapportiLavoro7BVM;
using RapportiLavoro.UC.UCQuindicina;
using Controlli.Msg;
using static LibreriaPaghe.DataAccess.SchedaeffettiviProvider;
using System.Windows.Threading;
using RapportiLavoro.UC.QuindicinaUnilav;
using System.Diagnostics.Metrics;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        #region DatiAnnuali
        /// <summary>
        /// Asks for a year in a numeric box of at most 4 characters; cancelling or entering 0 stops
        /// here. An existing year is only shown if the user agrees, while a new year gets a blank
        /// record linked to the current relationship.
        /// </summary>
        private void NuovoDatoAnnuale()
        {
            InputBox inp = new("Imposta l'anno", TipoTexbox.SoloNumero, 4);
            inp.ShowDialog();
            if (inp.DialogResult == false) return;
            int nuovoanno = Convert.ToInt16(inp.Valore);
            if (nuovoanno == 0) return;
            Rapportilavorodatiannuali find = RapportoDatiAnnuali.FirstOrDefault(x => x.Anno == nuovoanno);
            if (find != null)
            {
                MessageBoxResult messageBoxResult;
                messageBoxResult = MessageBox.Show("Dati già presenti per l'anno richiesto, vuoi visualizzarli?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (messageBoxResult == MessageBoxResult.No) return;
                AnnoCorrente = nuovoanno;
                getdatoannualecorrente();
            }
            else
            {
                // The year is appended unsorted and the record is not saved here, so it appears at
                // the end until caricadatiannuali rebuilds the list in descending order.
                ListaAnniDatiAnnuali.Add(nuovoanno);
                AnnoCorrente = nuovoanno;
                RapportoDatoAnnualeCorrente = new Rapportilavorodatiannuali();
                RapportoDatoAnnualeCorrente.IdRapportoLavoro = RapportoCorrente.Id;
                RapportoDatoAnnualeCorrente.Anno = nuovoanno;
            }
        }
        /// <summary>
        /// Saves through the provider, then reloads everything and selects again by AnnoCorrente,
        /// so afterwards the current record is the reloaded instance, not the one that was edited.
        /// </summary>
        private void AggiornaDatoAnnuale()
        {
            provider.AggiornaDatoAnnuale(RapportoDatoAnnualeCorrente);
            caricadatiannuali();
            getdatoannualecorrente();
        }
        /// <summary>
        /// Same reload pattern as the update; if the deleted record was the only one for
        /// AnnoCorrente, the current record ends up null.
        /// </summary>
        private void CancellaDatoAnnuale()
        {
            provider.CancellaDatoAnnuale(RapportoDatoAnnualeCorrente);
            caricadatiannuali();
            getdatoannualecorrente();
        }

        private void caricadatiannuali()
        {
            // Cleared first so the current record never points to an instance from the previous
            // load.
            RapportoDatoAnnualeCorrente = null;
            RapportoDatiAnnuali = provider.GetDatiAnnuali(RapportoCorrente.Id);
            // Gives one entry per year, newest first, even when several records share a year.
            ListaAnniDatiAnnuali = RapportoDatiAnnuali.OrderByDescending(x => x.Anno).Select(x => x.Anno).Distinct().ToList();
        }
        /// <summary>
        /// Must run after caricadatiannuali, because it only searches the loaded list; a null list
        /// or a year with no record leaves the current record null.
        /// </summary>
        private void getdatoannualecorrente()
        {
            if (RapportoDatiAnnuali == null)
            {
                RapportoDatoAnnualeCorrente = null;
                return;
            }
            Rapportilavorodatiannuali corrente = RapportoDatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCorrente);
            if (corrente == null) RapportoDatoAnnualeCorrente = null;
            else RapportoDatoAnnualeCorrente = corrente;
        }
        #endregion
        #region Unilav
        public void GestioneUnilav()
        {
            // Returns early when the page is already shown, so the commands and defaults are not
            // created again.
            if (UCCorrente != null)
                if (UCCorrente.GetType() == typeof(UCUnilav)) return;
            // These five commands are disposed in EsciPageUnilav and created anew each time the
            // page opens.
            AggiungiUnilavCommand = new DelegateCommand(o => AggiungiUnilav(), o => AbilitaAggiungiUnilav());
            SvuotaUnilavCommand = new DelegateCommand(o => SvuotaUnilav(true), o => AbilitaSvuotaUnilavCommand());
            FileUnilavCommand = new DelegateCommand(o => FileUnilav(), o => AbilitaFileUnilavCommand());
            CaricaPerDataUnilavCommand = new DelegateCommand(o => CaricaPerDataUnilav(), o => AbilitaCaricaPerDataCommand());
            EsciPageUnilavCommand = new DelegateCommand(o => EsciPageUnilav(), o => true);
            InfoPage.CambiaPage<UCUnilav>(ListaUC, this);
            // Lookup tables are loaded only the first time and then kept; gettipologia and
            // getcp2011 depend on them.
            if (TabellaCP2011 == null) TabellaCP2011 = GestoreTabelle.GetTabelle(100);
            if (TabellaCP2021 == null) TabellaCP2021 = GestoreTabelle.GetTabelle(168);
            if (TipologieContrattuali == null) TipologieContrattuali = GestoreTabelle.GetTabelle(50);
            TipoUnilavCorrente = 1;
            TipoAssunzioneUniemensUnilav = "1";
            TotaliUnilav = 0;
            // Two specific tax codes preselect the activity with Codice 2; only the first also
            // sets seasonal type "T" and shows the extra amounts, and every other company has them
            // cleared and hidden.
            if (AziendaFiltro.CodiceFiscale == "00000000001")
            {
                FiltroAttivita = AttivitaAziendali.FirstOrDefault(x => x.Codice == 2);
                TipoStagionaleUnilav = "T";
                ImportiExtraVisible = Visibility.Visible;
            }
            else
            {
                if (AziendaFiltro.CodiceFiscale == "00000000002")
                    FiltroAttivita = AttivitaAziendali.FirstOrDefault(x => x.Codice == 2);
                else
                    FiltroAttivita = null;
                TipoStagionaleUnilav = string.Empty;
                ImportiExtraVisible = Visibility.Hidden;
                GiornateAgricoliUnilav = null;
            }
            // When the chosen activity has a default seasonal type, it replaces the value set
            // above.
            if (FiltroAttivita != null)
            {
                if (FiltroAttivita.defTipoStagionali != null)
                {
                    TipoStagionaleUnilav = FiltroAttivita.defTipoStagionali;
                }
            }
            DataUnilav = DateTime.Now.Date.AddDays(1);
        }
        public void CaricaDatiUnilav()
        {
            provider.CaricaDatiVarianti(IdAziendaCorrente.Value);
            SelezioneUnilav = new ObservableCollection<SelezioneUnilav>();
            InfoGlobali.MeseAnnoCorrente(out int mese, out int anno, true);
            // da is the first day of the month after the current month; a is the day before it.
            // For example, with mese 3, da is the first of month 4 and a is the last day of month
            // 3. Only a is passed to CaricaDati.
            DateTime da = new DateTime(anno, mese, 1).AddMonths(1), a = da.AddDays(-1);
            AziendaAttivita filtro = FiltroAttivita;
            Anagrafiche = provider.CaricaDati((short)AziendaFiltro.Id, null, null, filtro, a);
            switch (TipoUnilavCorrente)
            {
                // For each employee, the relationship with the latest DataAssunzione is used. Its
                // last variant is kept only if it is not already in ListaUnilav, has an activity,
                // matches the filter when one is set, and is not already a candidate.
                case (int)TipoUnilav.INSERIMENTO:
                case (int)TipoUnilav.INSERIMENTOCONPROROGA:
                    foreach (Dipendente d in Anagrafiche)
                    {
                        Rapportilavoro rapportilavoro = d.RapportiLavoro.OrderByDescending(x => x.DataAssunzione).FirstOrDefault();
                        if (rapportilavoro != null)
                        {
                            Rapportilavorovarianti variante = provider.GetUltimoVariante(rapportilavoro.Id);
                            if (variante != null)
                                if (ListaUnilav.Where(x => x.Attivita.Id == variante.Id).Count() == 0)
                                {
                                    if (variante.AziendeAttivita != null)
                                    {
                                        if (filtro == null || variante.AziendeAttivita.Id == FiltroAttivita.Id)
                                        {
                                            if (SelezioneUnilav.FirstOrDefault(x => x.UltimoVariante.Id == variante.Id) == null)
                                                SelezioneUnilav.Add(creaselezione(variante, d, rapportilavoro));
                                        }
                                    }
                                }
                        }
                    }
                    break;
                // Uses only the most recent relationship that has no DataLicenziamento; here there
                // is no activity filter and no duplicate check.
                case (int)TipoUnilav.STAGIONALIINVIOINIZIO:
                case (int)TipoUnilav.TIROCINIOINIZIO:
                    foreach (Dipendente d in Anagrafiche)
                    {
                        Rapportilavoro rapportilavoro = d.RapportiLavoro.OrderByDescending(x => x.DataAssunzione).Where(x => x.DataLicenziamento == null).FirstOrDefault();
                        if (rapportilavoro != null)
                        {
                            Rapportilavorovarianti variante = provider.GetUltimoVariante(rapportilavoro.Id);
                            if (variante != null)
                                SelezioneUnilav.Add(creaselezione(variante, d, rapportilavoro));
                        }
                    }
                    break;
                // Takes the most recent relationship that has a planned end date and no extension
                // yet.
                case (int)TipoUnilav.STAGIONALIINVIOCONTINUA:
                    foreach (Dipendente d in Anagrafiche)
                    {
                        Rapportilavoro rapportilavoro = d.RapportiLavoro.OrderByDescending(x => x.DataAssunzione).FirstOrDefault(x => x.DataTerminePrevista != null && x.DataProroga == null);
                        if (rapportilavoro != null)
                        {
                            Rapportilavorovarianti variante = provider.GetUltimoVariante(rapportilavoro.Id);
                            if (variante != null)
                                SelezioneUnilav.Add(creaselezione(variante, d, rapportilavoro));
                        }
                    }
                    break;
                default:
                    break;
            }
            // With no candidates, only a message is shown; FiltroUnilav is reset before the dialog
            // opens, and the dialog works on SelezioneUnilav through this view model.
            if (SelezioneUnilav.Count == 0)
                MessageBox.Show("Nessun dipendente soddisfa i requisiti di inserimento", InfoGlobali.TitoloMessaggio);
            else
            {
                WpfSelezioneUnilav wsel = new WpfSelezioneUnilav(this);
                FiltroUnilav = string.Empty;
                wsel.ShowDialog();
            }
            // Candidates are created unselected, so nothing is added unless the user ticked them
            // in the dialog; each description is looked up only when its code is not empty.
            if (SelezioneUnilav != null)
            {
                foreach (SelezioneUnilav s in SelezioneUnilav.Where(x => x.Selezionato))
                {
                    listaunilav.Add(new RapportiLavoroUnilav { Attivita = s.UltimoVariante, RapportoLavoro = s.UltimoRapporto, IdAnagrafe = s.IdAnagrafe, CognomeNome = s.RagionprineVane, Mansione = s.Mansione, QualificaProfessionale = s.QualificaProfessionale, DescrizioneQualifica = string.IsNullOrEmpty(s.QualificaProfessionale) ? string.Empty : getcp2011(s.QualificaProfessionale), TipologiaContrattuale = s.TipologiaContrattuale, DescrizioneTipologia = string.IsNullOrEmpty(s.TipologiaContrattuale) ? string.Empty : gettipologia(s.TipologiaContrattuale), CodiceFiscale = s.CodiceFiscale, DataNascita = s.DataNascita.Value });
                }
            }
            // Counts the whole list, including entries added in earlier loads.
            TotaliUnilav = listaunilav.Count;
        }

        /// <summary>
        /// The professional qualification comes from the variant's CP2021 field, and the mansion
        /// and contract type also come from the variant, not from the relationship.
        /// </summary>
        private SelezioneUnilav creaselezione(Rapportilavorovarianti ultimovariante, Dipendente dipendente, Rapportilavoro rapportolavoro)
        {
            return new SelezioneUnilav { RagionprineVane = dipendente.DatiAnagrafici.RagionprineVane, UltimoVariante = ultimovariante, Selezionato = false, UltimoRapporto = rapportolavoro, IdAnagrafe = dipendente.DatiAnagrafici.Id, DataNascita = dipendente.DatiAnagrafici.DataNascita, CodiceFiscale = dipendente.DatiAnagrafici.CodiceFiscale, Mansione = ultimovariante.Mansioni, QualificaProfessionale = ultimovariante.CP2021, TipologiaContrattuale = ultimovariante.TipologiaUnilav };
        }

        /// <summary>
        /// Gives an empty string when the code is not in the table; it relies on GestioneUnilav
        /// having loaded TipologieContrattuali.
        /// </summary>
        public string gettipologia(string Tipologia)
        {
            Tabelle f = TipologieContrattuali.FirstOrDefault(x => x.Codice == Tipologia);
            return f == null ? string.Empty : f.Descrizione;
        }
        /// <summary>
        /// Searches TabellaCP2021 whatever the parameter name says, and gives an empty string when
        /// the code is not found.
        /// </summary>
        public string getcp2011(string cp2011)
        {
            Tabelle f = TabellaCP2021.FirstOrDefault(x => x.Codice == cp2011);
            return f == null ? string.Empty : f.Descrizione;
        }
        public void CancellaDipendenteUnilav(int id)
        {
            // Removes only the first entry with that IdAnagrafe.
            ListaUnilav.Remove(ListaUnilav.FirstOrDefault(x => x.IdAnagrafe == id));
        }
        /// <summary>
        /// Order matters: the filter and the list are cleared without asking, the commands from
        /// GestioneUnilav are disposed, the relationship data is reloaded, and only then does the
        /// page change.
        /// </summary>
        private void EsciPageUnilav()
        {
            FiltroAttivita = null;
            SvuotaUnilav(false);
            AggiungiUnilavCommand.Dispose();
            SvuotaUnilavCommand.Dispose();
            FileUnilavCommand.Dispose();
            CaricaPerDataUnilavCommand.Dispose();
            EsciPageUnilavCommand.Dispose();
            CaricaDati();
            InfoPage.CambiaPage<UCRapportiLavoro>(ListaUC, this);
        }
        /// <summary>
        /// With messaggio false the confirmation is skipped, as on exit; TotaliUnilav is not reset
        /// here.
        /// </summary>
        private void SvuotaUnilav(bool messaggio)
        {
            MessageBoxResult risposta = MessageBoxResult.Yes;
            if (messaggio)
                risposta = MessageBox.Show("Confermi l'annullamento della selezione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (risposta == MessageBoxResult.Yes)
            {
                ListaUnilav.Clear();
                ErroriXMLUnilav = string.Empty;
            }
        }
        #endregion
    }
}
