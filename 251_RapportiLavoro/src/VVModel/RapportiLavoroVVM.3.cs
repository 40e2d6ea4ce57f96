/*
 * Holds the bindable state of the employment-relationship screen: lists, current selections,
 * filter texts and chosen years, each stored in a backing field and announced through
 * OnPropertyChanged. A few setters do more than store. Selecting an activity loads its pay values,
 * contracts, Commesse and the swNonEsisteCedolino flag from provider, and assigning a contract
 * list points the activity's contract at a matching item. Choosing a year reloads the income
 * record, the 730 record or the charges for that year. The filter setters re-apply collection-view
 * filters, StatoFiltro and InForzaAllaDataFiltro clear each other before variafiltri() runs, and
 * UCCorrente swaps the panel shown inside UCRapporto.CorpoUC. Several setters read other state
 * (AziendaFiltro, DipendenteCorrente, DatiAssistenzaFiscale, RapportoCorrenteOneri, the collection
 * views), so that state must be set first.
 */
using System.Runtime.CompilerServices;
using Libreria;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;
using GestioneAnagrafica.Model;
using System.Windows.Data;
using System.Windows;
using RapportiLavoro;
using System.Linq;
using System;
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using Controlli;
using Rapporti_di_Lavoro;
using LibreriaPaghe.ELABORAZIONI;
using Main;
using Microsoft.EntityFrameworkCore;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        /// <summary>
        /// The activity is stored before anything else, so the Contratti setter below, which reads
        /// AttivitaCorrente, works on the new activity. Then ValoriPagaAttivita, Contratti,
        /// swNonEsisteCedolino and Commesse are reloaded from provider. Setting null only stores
        /// and notifies, and those lists keep what the previous activity loaded. AziendaFiltro must
        /// be non-null before a non-null activity is set, because its CodiceFiscale and Id are
        /// read.
        /// </summary>
        public Model.Rapportilavorovarianti AttivitaCorrente
        {
            get
            {
                return attivitacorrente;
            }
            set
            {
                attivitacorrente = value;
                if (value != null)
                {
                    ValoriPagaAttivita = provider.GetValoriPagaAttivita(value.Id);
                    // Contracts are loaded only for an activity tied to a company. Otherwise
                    // Contratti keeps the previous activity's list and the activity's contract is
                    // not realigned.
                    if (AttivitaCorrente.AziendeAttivita != null)
                    {
                        // Assigning Contratti runs bridator setter, which already re-selects the
                        // activity's contract. The block below repeats that choice against the
                        // same list.
                        Contratti = provider.GetContratti(AttivitaCorrente.AziendeAttivita.Id);
                        if (Contratti != null)
                        {
                            if (AttivitaCorrente.Contratto != null)
                                AttivitaCorrente.Contratto = Contratti.FirstOrDefault(x => x.Id == AttivitaCorrente.Contratto.Id);
                            else
                                AttivitaCorrente.Contratto = Contratti.FirstOrDefault();
                        }
                    }
                    // The flag first receives the provider's answer for this activity's Id. The
                    // check below can then override it.
                    swNonEsisteCedolino = provider.VerificaPresenzaCedolini(value.Id);
                    // When the filter company's CodiceFiscale equals one of these seven literal
                    // values, swNonEsisteCedolino is forced to true whatever the provider
                    // returned. Any other value keeps the provider's answer.
                    if (AziendaFiltro.CodiceFiscale == "01234567890" || AziendaFiltro.CodiceFiscale == "01234567891" || AziendaFiltro.CodiceFiscale == "01234567892" 
                        || AziendaFiltro.CodiceFiscale == "01234567893" || AziendaFiltro.CodiceFiscale == "01234567894" || AziendaFiltro.CodiceFiscale == "01234567895"
                        || AziendaFiltro.CodiceFiscale == "XXXYYY00A01Z000X")
                        swNonEsisteCedolino = true;
                    // Commesse is loaded for the filter company, not for the activity's own
                    // company. Every activity selected under one AziendaFiltro therefore gets the
                    // same list.
                    Commesse = provider.GetCommesse(AziendaFiltro.Id);
                }
                // The notification comes after all the loads, so bindings on AttivitaCorrente see
                // the activity with its contract already chosen.
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// UCCorrente removes unsaved new activities from this list. Replacing the list notifies,
        /// and adding or removing items raises the collection's own events.
        /// </summary>
        public ObservableCollection<Model.Rapportilavorovarianti> Attivita
        {
            get
            {
                return attivita;
            }
            set
            {
                attivita = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Written by the AttivitaCorrente setter on each non-null selection. A direct assignment
        /// lasts until the next activity is chosen.
        /// </summary>
        public bool swNonEsisteCedolino
        {
            get
            {
                return swnonesistecedolino;
            }
            set
            {
                swnonesistecedolino = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// When an activity is current, storing the list also realigns AttivitaCorrente.Contratto.
        /// Its contract then ends up as an object from the shown list, or null.
        /// </summary>
        public ObservableCollection<Model.Contratto> Contratti
        {
            get
            {
                return contratti;
            }
            set
            {
                contratti = value;
                // Example: the activity holds contract Id 5. A new list with Ids 3 and 5 gives the
                // list's own Id 5 object, while a list with only Id 3 leaves the contract null,
                // not 3. With no current activity the list is only stored.
                if (AttivitaCorrente != null)
                {
                    // A null list clears the activity's contract instead of keeping a reference to
                    // an item that is no longer listed.
                    if (contratti == null)
                        AttivitaCorrente.Contratto = null;
                    else
                    {
                        // The previous contract is kept only if bridator Id exists in the new list;
                        // otherwise the reference becomes null. An activity with no contract
                        // receives the first entry.
                        if (AttivitaCorrente.Contratto != null)
                            AttivitaCorrente.Contratto = contratti.FirstOrDefault(x => x.Id == AttivitaCorrente.Contratto.Id);
                        else
                            AttivitaCorrente.Contratto = contratti.FirstOrDefault();
                    }
                }
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Qualifiche, Livelli, Integrazioni, Apprendistato and PosizioniInail only store and
        /// notify. Their setters load nothing and touch no other property, so they are not tied to
        /// the current contract here.
        /// </summary>
        public ObservableCollection<Model.Qualifica> Qualifiche
        {
            get
            {
                return qualifiche;
            }
            set
            {
                qualifiche = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Model.Livello> Livelli
        {
            get
            {
                return livelli;
            }
            set
            {
                livelli = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Model.Integrazioni> Integrazioni
        {
            get
            {
                return integrazioni;
            }
            set
            {
                integrazioni = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Model.Apprendistato> Apprendistato
        {
            get
            {
                return apprendistato;
            }
            set
            {
                apprendistato = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Model.AziendeInailPosizioni> PosizioniInail
        {
            get
            {
                return posizioniInail;
            }
            set
            {
                posizioniInail = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// The current item has its own field. Replacing the list does not reset it, so it can
        /// still hold an item from the previous list.
        /// </summary>
        public ObservableCollection<Model.Anagraficacarichi> ListaAnagraficaCarichi
        {
            get
            {
                return listaanagraficacarichi;
            }
            set
            {
                listaanagraficacarichi = value;
                OnPropertyChanged();
            }
        }
        public Model.Anagraficacarichi AnagraficaCaricoCorrente
        {
            get
            {
                return anagraficacaricocorrente;
            }
            set
            {
                anagraficacaricocorrente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Filled by the AnnoDatoReddito setter. A direct assignment is replaced at the next change
        /// of that year.
        /// </summary>
        public Model.Anagraficaredditi RedditoCorrente
        {
            get
            {
                return redditocorrente;
            }
            set
            {
                redditocorrente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Also driven by FamiliareCorrente, which sets it true for a selected family member and
        /// false for none.
        /// </summary>
        public bool ModificaFamiliare
        {
            get
            {
                return modificafamiliare;
            }
            set
            {
                modificafamiliare = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Read by TipoStampaANF to build PeriodoDaAnf. Changing the year later does not move a
        /// date already set there.
        /// </summary>
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// The year is stored before GetRapportiPrecedenti() runs, so the reload can read the new
        /// value. The change is announced only after the reload returns.
        /// </summary>
        public int AnnoRapportiPrecedenti
        {
            get
            {
                return annorapportiprecedenti;
            }
            set
            {
                annorapportiprecedenti = value;
                GetRapportiPrecedenti();
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Stores the year, then asks provider for DipendenteCorrente's income in that year and
        /// places it in RedditoCorrente. DipendenteCorrente is passed as it stands, so it must
        /// already be the employee the year refers to.
        /// </summary>
        public int AnnoDatoReddito
        {
            get
            {
                return annodatoreddito;
            }
            set
            {
                annodatoreddito = value;
                RedditoCorrente = provider.GetReddito(DipendenteCorrente, value);
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// DatiAnnualiCorrenti is not derived from this list. It changes only by direct assignment.
        /// </summary>
        public ObservableCollection<Model.Anagraficadatiannuali> ListaDatiAnnuali
        {
            get
            {
                return listadatiannuali;
            }
            set
            {
                listadatiannuali = value;
                OnPropertyChanged();
            }
        }
        public Model.Anagraficadatiannuali DatiAnnualiCorrenti
        {
            get
            {
                return datiannualicorrenti;
            }
            set
            {
                datiannualicorrenti = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Set by Anno730Corrente from DatiAssistenzaFiscale. It becomes null when no record
        /// matches the chosen year.
        /// </summary>
        public Model.Rapportilavoro730 AssistenzaFiscaleCorrente
        {
            get
            {
                return assistenzafiscalecorrente;
            }
            set
            {
                assistenzafiscalecorrente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// These lists are auto-properties with no change notification. A binding that has already
        /// read one keeps the old instance if the property is replaced, although changes inside the
        /// ObservableCollection still reach it. DatiAssistenzaFiscale must be non-null before
        /// Anno730Corrente is set.
        /// </summary>
        public ObservableCollection<Model.Rapportilavoro730> DatiAssistenzaFiscale { get; set; }
        public ObservableCollection<Model.TipiIncasi> ListaTipiIncassi { get; set; }
        public ObservableCollection<Tabelle> ListaStatoCivile { get; set; }
        public ObservableCollection<Tabelle> ListaTitoliDiStudio { get; set; }
        public ObservableCollection<Tabelle> ListaDocumentiEC { get; set; }
        public ObservableCollection<Tabelle> ListaMotiviPermessoEC { get; set; }
        public ObservableCollection<Tabelle> ListaSesso { get; set; }
        public ObservableCollection<Tabelle> ListaRelazioniParentela { get; set; }
        public ObservableCollection<Tabelle> ListaLivelliContrattoUnilav { get; set; }
        /// <summary>
        /// Replacing the family list does not clear FamiliareCorrente or ModificaFamiliare.
        /// </summary>
        public ObservableCollection<Model.Anagraficafamiliari> NucleoFamiliareCorrente
        {
            get
            {
                return nucleofamiliarecorrente;
            }
            set
            {
                nucleofamiliarecorrente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// The ANF and deduction lists only store and notify. Nothing in these setters rebuilds
        /// them when TipoStampaANF or the current employee changes.
        /// </summary>
        public ObservableCollection<Model.DipendenteANF> ListaDipendentiANF
        {
            get
            {
                return listadipendentianf;
            }
            set
            {
                listadipendentianf = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Model.DipendenteDetrazioni> ListaDipendentiDetrazioni
        {
            get
            {
                return listadipendentidetrazioni;
            }
            set
            {
                listadipendentidetrazioni = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Switching panels follows a fixed order. First an unsaved new activity on an outgoing
        /// UCRapportiLavoroVarianti is settled, then the outgoing control's commands are disabled
        /// and it is detached from UCRapporto.CorpoUC. Only after that is the new control stored,
        /// announced, given its commands and shown through MostraUC(). UCRapporto must be set
        /// whenever a previous control exists, because its body is used to detach it.
        /// </summary>
        public UserControl UCCorrente
        {
            get
            {
                return uccorrente;
            }
            set
            {
                if (uccorrente != null)
                {
                    // An activity with Id 0 has not been saved yet. The check applies only when
                    // leaving the activity panel.
                    if (uccorrente is UCRapportiLavoroVarianti && AttivitaCorrente != null && AttivitaCorrente.Id == 0)
                    {
                        // When AbilitaAggiornaAttivitaCommand() accepts the activity, the user
                        // chooses: Yes saves it through provider and No drops it. When the check
                        // fails, the activity is dropped without asking, so an entry failing that
                        // check is not kept in Attivita.
                        if (AbilitaAggiornaAttivitaCommand())
                        {
                            MessageBoxResult result = MessageBox.Show("Salvare la nuova attività?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                            if (result == MessageBoxResult.Yes)
                                provider.AggiornaAttivita(AttivitaCorrente);
                            else
                            {
                                // The activity is removed before the selection is cleared. Setting
                                // AttivitaCorrente to null then runs its setter, which with a null
                                // value only notifies and loads nothing.
                                Attivita.Remove(AttivitaCorrente);
                                AttivitaCorrente = null;
                            }
                        }
                        else
                        {
                            if (AttivitaCorrente.Id == 0)
                            {
                                Attivita.Remove(AttivitaCorrente);
                                AttivitaCorrente = null;
                            }
                        }
                    }
                    // The outgoing control's commands are disabled before it leaves the body, and
                    // AbilitaCommand below is called for the incoming control.
                    DisabilitaCommand(uccorrente);
                    UCRapporto.CorpoUC.Children.Remove(uccorrente);
                }
                // A null value empties the current panel slot. AbilitaCommand and MostraUC() are
                // still called with it.
                uccorrente = value;
                OnPropertyChanged();
                AbilitaCommand(uccorrente);
                MostraUC();
            }
        }
        /// <summary>
        /// The host whose CorpoUC.Children the UCCorrente setter removes outgoing controls from.
        /// </summary>
        public UCRapportoLavoroGestione UCRapporto
        {
            get
            {
                return ucrapporto;
            }
            set
            {
                ucrapporto = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// List&lt;T&gt; raises no events of its own, so controls added to it after binding go
        /// unnoticed. Only replacing the whole list notifies.
        /// </summary>
        public List<UserControl> ListaUCCentrali
        {
            get
            {
                return listauccentrali;
            }
            set
            {
                listauccentrali = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Auto-properties without notification, so replacing them does not update bindings.
        /// </summary>
        public string PannelloAttivo { get; set; }
        public PannelloBottoni Pannello { get; set; }
        /// <summary>
        /// The property name is passed as a literal, so a rename must update this string too.
        /// </summary>
        public ObservableCollection<Model.Rapportilavoro> ListaRapportiLavoro
        {
            get
            {
                return listarapportilavoro;
            }
            set
            {
                listarapportilavoro = value;
                OnPropertyChanged("ListaRapportiLavoro");
            }
        }
        /// <summary>
        /// Not tied to ListaRapportiLavoro. Replacing the list leaves this selection as it was.
        /// </summary>
        public Model.Rapportilavoro RapportoCorrente
        {
            get
            {
                return rapportocorrente;
            }
            set
            {
                rapportocorrente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Status and in-force date are alternative filters. Setting the status clears the date's
        /// backing field, then variafiltri() re-applies the filters with only the status set. The
        /// field is written directly, so InForzaAllaDataFiltro's setter does not run and the two
        /// setters never call each other.
        /// </summary>
        public string StatoFiltro
        {
            get
            {
                return statofiltro;
            }
            set
            {
                statofiltro = value;
                inforzaalladatafiltro = null;
                variafiltri();
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Mirror of StatoFiltro: the date clears the status's backing field before variafiltri()
        /// runs. No change notification is raised here, neither for the date nor for the status it
        /// clears.
        /// </summary>
        public DateTime? InForzaAllaDataFiltro
        {
            get
            {
                return inforzaalladatafiltro;
            }
            set
            {
                inforzaalladatafiltro = value;
                statofiltro = null;
                variafiltri();
            }
        }
        /// <summary>
        /// Each new collection puts its WPF default collection view into ListaRapportiView. That
        /// view is taken after the notification and is the same view that controls bound directly
        /// to this collection instance use.
        /// </summary>
        public ObservableCollection<Model.Dipendente> Anagrafiche
        {
            get
            {
                return anagrafiche;
            }
            set
            {
                anagrafiche = value;
                OnPropertyChanged();
                ListaRapportiView = CollectionViewSource.GetDefaultView(Anagrafiche);
            }
        }
        /// <summary>
        /// Read by the AnnoDatoReddito and AnnoOnereCorrente setters, so it must hold the intended
        /// employee before either year is changed. Changing it here reloads nothing.
        /// </summary>
        public Model.Dipendente DipendenteCorrente
        {
            get
            {
                return dipendentecorrente;
            }
            set
            {
                dipendentecorrente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Read by the AttivitaCorrente setter for the CodiceFiscale check and for loading
        /// Commesse. Changing the company here reloads nothing, so Commesse follows the new company
        /// only at the next activity selection.
        /// </summary>
        public Aziende AziendaFiltro
        {
            get
            {
                return aziendafiltro;
            }
            set
            {
                aziendafiltro = value;
                OnPropertyChanged();
            }
        }
        public List<Tabelle> ListaStati
        {
            get
            {
                return listastati;
            }
            set
            {
                listastati = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// The text is stored before the filter delegate is reassigned. Assigning Filter on a WPF
        /// collection view refreshes it, so ListaRapportiViewFiltro runs again over the items with
        /// the new text in place. ListaRapportiView must already exist, as the Anagrafiche setter
        /// provides.
        /// </summary>
        public string FiltroRapporti
        {
            get
            {
                return filtrorapporti;
            }
            set
            {
                filtrorapporti = value;
                OnPropertyChanged();
                ListaRapportiView.Filter = ListaRapportiViewFiltro;
            }
        }
        /// <summary>
        /// Uses the same filter method as FiltroRapporti. Reassigning it re-runs the filter over
        /// the view after this text has been stored.
        /// </summary>
        public string FiltroProgressivoRapporti
        {
            get
            {
                return filtroprogressivorapporti;
            }
            set
            {
                filtroprogressivorapporti = value;
                OnPropertyChanged();
                ListaRapportiView.Filter = ListaRapportiViewFiltro;
            }
        }
        /// <summary>
        /// ModificaFamiliare follows the selection: any family member gives true and null gives
        /// false. The extra notification then announces it by name.
        /// </summary>
        public Model.Anagraficafamiliari FamiliareCorrente
        {
            get
            {
                return familiarecorrente;
            }
            set
            {
                familiarecorrente = value;
                OnPropertyChanged();
                if (familiarecorrente == null)
                    ModificaFamiliare = false;
                else
                    ModificaFamiliare = true;
                OnPropertyChanged("ModificaFamiliare");
            }
        }
        /// <summary>
        /// The year lists only store and notify. Choosing a year takes effect through
        /// AnnoRedditoCorrente, AnnoDatoReddito, Anno730Corrente and AnnoOnereCorrente.
        /// </summary>
        public List<int> ListaAnniRedditi
        {
            get
            {
                return listaanniredditi;
            }
            set
            {
                listaanniredditi = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<int> ListaAnniDatiRedditi
        {
            get
            {
                return listaannidatiredditi;
            }
            set
            {
                listaannidatiredditi = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<int> ListaAnni730
        {
            get
            {
                return listaanni730;
            }
            set
            {
                listaanni730 = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<int> ListaAnniOneri
        {
            get
            {
                return listaannioneri;
            }
            set
            {
                listaannioneri = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Unlike AnnoDatoReddito, this year only stores and notifies. RedditoCorrente is not
        /// reloaded from it.
        /// </summary>
        public int AnnoRedditoCorrente
        {
            get
            {
                return annoredditocorrente;
            }
            set
            {
                annoredditocorrente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Picks the first DatiAssistenzaFiscale record whose Anno equals the year, or null when
        /// none matches. On an empty list the previous AssistenzaFiscaleCorrente stays in place.
        /// </summary>
        public int Anno730Corrente
        {
            get
            {
                return anno730corrente;
            }
            set
            {
                anno730corrente = value;
                // Example: with records for years 2021 and 2022, the value 2022 selects the 2022
                // record and the value 2023 gives null.
                if (DatiAssistenzaFiscale.Count > 0)
                    AssistenzaFiscaleCorrente = DatiAssistenzaFiscale.FirstOrDefault(x => x.Anno == value);
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Builds RapportoCorrenteOneriCorrenti as a new collection of the charges whose Anno
        /// matches the year. Its items are the same objects as in RapportoCorrenteOneri, but adding
        /// to or removing from the subset does not change the full list. RapportoCorrenteOneri must
        /// be non-null here.
        /// </summary>
        public int AnnoOnereCorrente
        {
            get
            {
                return annoonerecorrente;
            }
            set
            {
                annoonerecorrente = value;
                // An empty full list leaves the previous subset in place. A non-empty list with no
                // match gives an empty subset.
                if (RapportoCorrenteOneri.Count > 0)
                    RapportoCorrenteOneriCorrenti = new ObservableCollection<Model.AnagraficaOneri>(RapportoCorrenteOneri.Where(x => x.Anno == value));
                // A blank charge is prepared for data entry, already tied to the employee and the
                // selected year. DipendenteCorrente and bridator DatiAnagrafici must not be null.
                OnereCorrente = new Model.AnagraficaOneri();
                OnereCorrente.IdAnagrafica = DipendenteCorrente.DatiAnagrafici.Id;
                // The backing field already holds the new year, so the blank charge's Anno equals
                // the year just chosen.
                OnereCorrente.Anno = annoonerecorrente;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Auto-properties without notification, like the lookup lists above.
        /// </summary>
        public List<Tabelle> ListaTipiDetrazioni { get; set; }
        public ObservableCollection<Tabelle> ListaMansioniEdili { get; set; }
        public ObservableCollection<Tabelle> ListaQualificheEdili { get; set; }
        public ObservableCollection<Model.Sindacato> ListaSindacati { get; set; }
        /// <summary>
        /// Notified separately from ListaSindacati, which is an auto-property. Nothing here filters
        /// the profiles by union.
        /// </summary>
        public ObservableCollection<Model.ProfiloSindacato> ListaProfiliSindacati
        {
            get
            {
                return listaprofilisindacati;
            }
            set
            {
                listaprofilisindacati = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> TipiMaturazioneFerie { get; set; }
        public ObservableCollection<Tabelle> TipiMaturazionePermessi { get; set; }
        /// <summary>
        /// Holiday and permit rules share the ContrattiFerie type but are kept in two separate
        /// lists and fields.
        /// </summary>
        public ObservableCollection<Model.ContrattiFerie> ListaContrattiFerie
        {
            get
            {
                return listacontrattiferie;
            }
            set
            {
                listacontrattiferie = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Model.ContrattiFerie> ListaContrattiPermessi
        {
            get
            {
                return listacontrattipermessi;
            }
            set
            {
                listacontrattipermessi = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> TipiSceltaTFR { get; set; }
        public ObservableCollection<Model.Fondo> ListaFondi { get; set; }
        /// <summary>
        /// Only stores and notifies. Selecting a fund in ListaFondi does not reload these profiles
        /// here.
        /// </summary>
        public ObservableCollection<Model.ProfiloFondo> ListaProfiliFondi
        {
            get
            {
                return listaprofilifondi;
            }
            set
            {
                listaprofilifondi = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> ListaTipiIscrizioneFondo { get; set; }
        public ObservableCollection<Model.RitenuteEnti> ListaRitenuteEnti { get; set; }
        /// <summary>
        /// RitenuteEntiCorrente, EnteDaAggiungere and EntiRapportoCorrente are separate fields.
        /// Setting one changes neither of the others.
        /// </summary>
        public Model.RitenuteEnti RitenuteEntiCorrente
        {
            get
            {
                return ritenuteenticorrente;
            }
            set
            {
                ritenuteenticorrente = value;
                OnPropertyChanged();
            }
        }
        public Model.RitenuteEnti EnteDaAggiungere
        {
            get
            {
                return entedaaggiungere;
            }
            set
            {
                entedaaggiungere = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Model.RitenuteEnti> EntiRapportoCorrente
        {
            get
            {
                return entirapportocorrente;
            }
            set
            {
                entirapportocorrente = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> ListaOneri { get; set; }
        public ObservableCollection<Tabelle> ListaTipiApprendistato { get; set; }
        public ObservableCollection<Tabelle> ListaTipiAgevolazioniApprendistato { get; set; }
        /// <summary>
        /// The full charge list that AnnoOnereCorrente filters by year. It must be non-null
        /// whenever a year is chosen.
        /// </summary>
        public ObservableCollection<Model.AnagraficaOneri> RapportoCorrenteOneri
        {
            get
            {
                return rapportocorrenteoneri;
            }
            set
            {
                rapportocorrenteoneri = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// A per-year copy built by AnnoOnereCorrente. Replacing RapportoCorrenteOneri does not
        /// rebuild it until the year is set again.
        /// </summary>
        public ObservableCollection<Model.AnagraficaOneri> RapportoCorrenteOneriCorrenti
        {
            get
            {
                return rapportocorrenteonericorrenti;
            }
            set
            {
                rapportocorrenteonericorrenti = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Replaced by a blank record at every AnnoOnereCorrente change, so a charge being edited
        /// is no longer held here once the year changes.
        /// </summary>
        public Model.AnagraficaOneri OnereCorrente
        {
            get
            {
                return onerecorrente;
            }
            set
            {
                onerecorrente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// After storing, the default account is the first one whose swPredefinito is true. A null
        /// flag counts as false, and with no flagged account ContoCorrentePredefinito becomes null.
        /// A null list leaves the previous default in place. Example: accounts A (null), B (true),
        /// C (true) give B.
        /// </summary>
        public ObservableCollection<Model.Conticorrenti> ContiCorrenti
        {
            get
            {
                return conticorrenti;
            }
            set
            {
                conticorrenti = value;
                OnPropertyChanged();
                if (conticorrenti != null)
                    ContoCorrentePredefinito = conticorrenti.FirstOrDefault(x => x.swPredefinito.GetValueOrDefault());
            }
        }
        /// <summary>
        /// Unlike ContiCorrenti, no default account is picked from this list.
        /// </summary>
        public ObservableCollection<Model.Conticorrenti> ContiCorrentiAzienda
        {
            get
            {
                return conticorrentiazienda;
            }
            set
            {
                conticorrentiazienda = value;
                OnPropertyChanged();
            }
        }
        public Model.Conticorrenti ContoCorrentePredefinito
        {
            get
            {
                return contocorrentepredefinito;
            }
            set
            {
                contocorrentepredefinito = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> TipiStampaANF
        {
            get
            {
                return tipistampaanf;
            }
            set
            {
                tipistampaanf = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Code V selects variation mode: only the variation date is enabled and both period bounds
        /// are cleared. Any other code selects period mode: PeriodoDaAnf starts on day 1 of month 7
        /// of AnnoCorrente, DataVariazioneNucleo is cleared and PeriodoAAnf keeps its value. A null
        /// value changes neither mode and only notifies.
        /// </summary>
        public Tabelle TipoStampaANF
        {
            get
            {
                return tipostampaanf;
            }
            set
            {
                tipostampaanf = value;
                if (value != null)
                {
                    AbilitaVariazioneNucleo = value.Codice == "V";
                    AbilitaPeriodoNucleo = !AbilitaVariazioneNucleo;
                    if (AbilitaVariazioneNucleo)
                    {
                        PeriodoDaAnf = null;
                        PeriodoAAnf = null;
                    }
                    else
                    {
                        // AnnoCorrente must lie within the DateTime year range of 1 to 9999,
                        // otherwise this constructor throws ArgumentOutOfRangeException. An
                        // AnnoCorrente still at 0, for example, fails here.
                        PeriodoDaAnf = new DateTime(AnnoCorrente, 7, 1);
                        DataVariazioneNucleo = null;
                    }
                    // Only AbilitaVariazioneNucleo is announced by name here. AbilitaPeriodoNucleo
                    // relies on bridator own setter, if it has one.
                    OnPropertyChanged("AbilitaVariazioneNucleo");
                }
                OnPropertyChanged();
            }
        }
        public bool swRapportiPrecedenti
        {
            get
            {
                return swrapportiprecedenti;
            }
            set
            {
                swrapportiprecedenti = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Replacing these objects notifies. Edits to their members reach bindings only if those
        /// types raise their own notifications.
        /// </summary>
        public Model.DatiRicalcoloAnf RicalcoloAnf
        {
            get
            {
                return ricalcoloanf;
            }
            set
            {
                ricalcoloanf = value;
                OnPropertyChanged();
            }
        }
        public Model.DatiRicalcoloINPS RicalcoloINPS
        {
            get
            {
                return ricalcoloinps;
            }
            set
            {
                ricalcoloinps = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> TipiPromotori
        {
            get
            {
                return tipipromotori;
            }
            set
            {
                tipipromotori = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> CategorieTirocinio
        {
            get
            {
                return categorietirocinio;
            }
            set
            {
                categorietirocinio = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> TipologieTirocinio
        {
            get
            {
                return tipologietirocinio;
            }
            set
            {
                tipologietirocinio = value;
                OnPropertyChanged();
            }
        }
        public bool swRestituzione
        {
            get
            {
                return swrestituzione;
            }
            set
            {
                swrestituzione = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Backed by grrapportilavorocorrente. GPOrariAlternativiCorrente has the same type but its
        /// own field, so the two selections are independent.
        /// </summary>
        public Model.Gprapportilavoro GPRapportloLavoroCorrente
        {
            get
            {
                return grrapportilavorocorrente;
            }
            set
            {
                grrapportilavorocorrente = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> ListaGPCodiciOrario
        {
            get
            {
                return listagpcodiciorario;
            }
            set
            {
                listagpcodiciorario = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> ListaGPTurni
        {
            get
            {
                return listagpturni;
            }
            set
            {
                listagpturni = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> ListaGPTipiTimbrature
        {
            get
            {
                return listagptipitimbrature;
            }
            set
            {
                listagptipitimbrature = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> ListaGPTipiOrariAlternativi
        {
            get
            {
                return listagptipiorarialternativi;
            }
            set
            {
                listagptipiorarialternativi = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> ListaPresenzecodici
        {
            get
            {
                return listapresenzecodici;
            }
            set
            {
                listapresenzecodici = value;
                OnPropertyChanged();
            }
        }
        public Model.Dgpresenze DGPresenzeCorrente
        {
            get
            {
                return dgpresenzecorrente;
            }
            set
            {
                dgpresenzecorrente = value;
                OnPropertyChanged();
            }
        }
        public Model.Gprapportilavoro GPOrariAlternativiCorrente
        {
            get
            {
                return gporarialternativicorrente;
            }
            set
            {
                gporarialternativicorrente = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Model.Gprapportilavoro> ListaGPOrariAlternativi
        {
            get
            {
                return listagporarialternativi;
            }
            set
            {
                listagporarialternativi = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Typed SelezioneUnilav. It only stores and notifies.
        /// </summary>
        public Model.SelezioneUnilav WpfImportPresenzeCorrente
        {
            get
            {
                return wpfimportpresenzecorrente;
            }
            set
            {
                wpfimportpresenzecorrente = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Model.RicercaRapporti> ListaRicercaRapporti
        {
            get
            {
                return listaricercarapporti;
            }
            set
            {
                listaricercarapporti = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Not reset when ListaRicercaRapporti is replaced, so it can still point at an item from
        /// the previous search.
        /// </summary>
        public Model.RicercaRapporti RicercaRapportiCorrrente
        {
            get
            {
                return ricercarapporticorrente;
            }
            set
            {
                ricercarapporticorrente = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Same pattern as FiltroRapporti on the search view: the text is stored, then
        /// ListaRicercaRapportiViewFiltro is reassigned, which refreshes ListaRicercaRapportiView.
        /// That view must exist before the text changes, because nothing here creates it.
        /// </summary>
        public string FiltroRicercaRapporti
        {
            get
            {
                return filtroricercarapporti;
            }
            set
            {
                filtroricercarapporti = value;
                OnPropertyChanged();
                ListaRicercaRapportiView.Filter = ListaRicercaRapportiViewFiltro;
            }
        }
        public ObservableCollection<Model.Veicoli> ListaVeicoli
        {
            get
            {
                return listaveicoli;
            }
            set
            {
                listaveicoli = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Model.LingueConosciute> ListaLingue
        {
            get
            {
                return listalingue;
            }
            set
            {
                listalingue = value;
                OnPropertyChanged();
            }
        }
        public Model.DatiAggiuntiviSEA DatiSEA
        {
            get
            {
                return datisea;
            }
            set
            {
                datisea = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// A separate field from ListaVeicoli, so replacing the vehicle list does not clear it.
        /// </summary>
        public Model.Veicoli VeicoloCorrente
        {
            get
            {
                return veicolocorrente;
            }
            set
            {
                veicolocorrente = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Tabelle> ListaTipiVeicoli
        {
            get
            {
                return listatipiveicoli;
            }
            set
            {
                listatipiveicoli = value;
                OnPropertyChanged();
            }
        }
    }
}
