/*
 * Holds the bindable state of a work-relationship screen: date filters, counters, lookup tables,
 * UNILAV form settings, accrual and previous-relationship records, and company and activity
 * selections. Most properties store the value and raise OnPropertyChanged with their own name so
 * WPF bindings refresh. A few setters cascade into other properties or into the shared provider:
 * PeriodoDaAnf derives PeriodoAAnf; AziendaDistacco reloads detachment data; IdAziendaCedente
 * loads ceding activities; IdAziendaCurrente switches the global company and reloads data.
 * TipoUnilavCorrente rebuilds the UNILAV label and control visibilities, and the four UNILAV flags
 * clear one another, so assignment order among these properties matters.
 */
using Main.DataAccess;
using RapportiLavoro.DataAccess;
using RapportiLavoro.Extensions;
using RapportiLavoro.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro.VVModel

{
    public partial class RapportiLavoroVVM : Libreria.ZENRELORModel
    {
        private DateTime? dalladataextra;

        /// <summary>
        /// Like most setters in this class, it has no equality check, so every assignment raises a
        /// notification even when the value is unchanged. It notifies only DallaDataExtra;
        /// AllaDataExtra is independent and nothing here checks that the start precedes the end.
        /// </summary>
        public DateTime? DallaDataExtra
        {
            get { return dalladataextra; }
            set { dalladataextra = value; OnPropertyChanged("DallaDataExtra"); }
        }

        private DateTime? alladataextra;

        public DateTime? AllaDataExtra
        {
            get { return alladataextra; }
            set { alladataextra = value; OnPropertyChanged("AllaDataExtra"); }
        }
        /// <summary>
        /// This is a counter shown by the view. Bridator value is set from outside this file.
        /// </summary>
        private int totaliunilav;

        /// <summary>
        /// Plain counter for the view; nothing in this class changes it, so it reads 0 until
        /// assigned.
        /// </summary>
        public int TotaliUnilav
        {
            get { return totaliunilav; }
            set { totaliunilav = value; OnPropertyChanged("TotaliUnilav"); }
        }
        /// <summary>
        /// Counter for extra items. It is independent of TotaleCostoExtra and of the DatiExtra
        /// collection; nothing here keeps them in step.
        /// </summary>
        private int totaliextra;

        public int TotaliExtra
        {
            get { return totaliextra; }
            set { totaliextra = value; OnPropertyChanged("TotaliExtra"); }
        }
        private decimal? totalecostoextra;

        /// <summary>
        /// Nullable, so null can be shown apart from a real total of zero.
        /// </summary>
        public decimal? TotaleCostoExtra
        {
            get { return totalecostoextra; }
            set { totalecostoextra = value; OnPropertyChanged("TotaleCostoExtra"); }
        }
        private ObservableCollection<Vocipaga> vocipaga;

        /// <summary>
        /// Its setter raises no change notification, so a new collection reaches the view only if
        /// it is assigned before the binding reads it. Later changes inside the collection are
        /// still reported by ObservableCollection.
        /// </summary>
        public ObservableCollection<Vocipaga> VociPaga
        {
            get { return vocipaga; }
            set { vocipaga = value; }
        }

        private bool abilitavariazionenucleo;

        public bool AbilitaVariazioneNucleo
        {
            get { return abilitavariazionenucleo; }
            set { abilitavariazionenucleo = value; OnPropertyChanged("AbilitaVariazioneNucleo"); }
        }
        private bool abilitaperiodonucleo;

        public bool AbilitaPeriodoNucleo
        {
            get { return abilitaperiodonucleo; }
            set { abilitaperiodonucleo = value; OnPropertyChanged("AbilitaPeriodoNucleo"); }
        }

        private DateTime? datavariazionenucleo;

        /// <summary>
        /// Plain nullable date. AbilitaVariazioneNucleo and AbilitaPeriodoNucleo do not clear or
        /// check it.
        /// </summary>
        public DateTime? DataVariazioneNucleo
        {
            get { return datavariazionenucleo; }
            set { datavariazionenucleo = value; OnPropertyChanged("DataVariazioneNucleo"); }
        }
        private DateTime decorrenzadetrazioni;

        /// <summary>
        /// Non-nullable, so until assigned it holds DateTime.MinValue rather than an empty value.
        /// </summary>
        public DateTime DecorrenzaDetrazioni
        {
            get { return decorrenzadetrazioni; }
            set { decorrenzadetrazioni = value; OnPropertyChanged("DecorrenzaDetrazioni"); }
        }
        private DateTime? periododaanf;

        /// <summary>
        /// Setting the start also sets the end: PeriodoAAnf becomes the next 30 June on or after
        /// the start. For 15 March 2023 the end is 30 June 2023, and for 1 July 2023 it is 30 June
        /// 2024. Setting null clears PeriodoAAnf. The PeriodoAAnf notification is raised before
        /// this property's own.
        /// </summary>
        public DateTime? PeriodoDaAnf
        {
            get { return periododaanf; }
            set
            {
                periododaanf = value;
                if (periododaanf is null) PeriodoAAnf = null;
                else
                {
                    // The candidate end is 30 June of the start's year at midnight, so the time of
                    // day counts. A start of exactly 30 June 2023 00:00 keeps 30 June 2023, while
                    // 30 June 2023 14:00 is later and moves the end to 30 June 2024.
                    var dt = periododaanf.Value; var periodo = new DateTime(dt.Year, 6, 30);
                    if (dt > new DateTime(dt.Year, 6, 30)) PeriodoAAnf = periodo.AddYears(1);
                    else PeriodoAAnf = periodo;
                }
                OnPropertyChanged("PeriodoDaAnf");
            }
        }

        private DateTime datastampadetrazioni;

        /// <summary>
        /// Non-nullable like DecorrenzaDetrazioni; it defaults to DateTime.MinValue until assigned.
        /// </summary>
        public DateTime DataStampaDetrazioni
        {
            get { return datastampadetrazioni; }
            set { datastampadetrazioni = value; OnPropertyChanged("DataStampaDetrazioni"); }
        }

        private DateTime? periodoaanf;

        /// <summary>
        /// Usually filled by the PeriodoDaAnf setter. Assigning it directly leaves PeriodoDaAnf
        /// unchanged, so the two may then differ from the 30 June rule.
        /// </summary>
        public DateTime? PeriodoAAnf
        {
            get { return periodoaanf; }
            set { periodoaanf = value; OnPropertyChanged("PeriodoAAnf"); }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> entiincentivo;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> EntiIncentivo
        {
            get { return entiincentivo; }
            set { entiincentivo = value; OnPropertyChanged("EntiIncentivo"); }
        }
        /// <summary>
        /// Replacing the collection notifies the view. Items added to it are reported by
        /// ObservableCollection, but the setter does not update TotaliExtra or TotaleCostoExtra.
        /// </summary>
        private ObservableCollection<DatiPerImporti> datiextra;

        public ObservableCollection<DatiPerImporti> DatiExtra
        {
            get { return datiextra; }
            set { datiextra = value; OnPropertyChanged("DatiExtra"); }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipistagionali;

        /// <summary>
        /// Like VociPaga, this setter raises no notification, so the list must be assigned before
        /// the view binds to it.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiStagionali
        {
            get { return tipistagionali; }
            set { tipistagionali = value; }
        }
        private ObservableCollection<LibreriaPaghe.Model.Incentiviinps> tipiincentivi;

        public ObservableCollection<LibreriaPaghe.Model.Incentiviinps> TipiIncentivi
        {
            get { return tipiincentivi; }
            set { tipiincentivi = value; OnPropertyChanged("TipiIncentivi"); }
        }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> commesse;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> Commesse
        {
            get { return commesse; }
            set { commesse = value; OnPropertyChanged("Commesse"); }
        }


        private string errorixmlunilav;

        /// <summary>
        /// Holds error text as a single string. Null and empty are not treated differently anywhere
        /// in this class.
        /// </summary>
        public string ErroriXMLUnilav
        {
            get { return errorixmlunilav; }
            set { errorixmlunilav = value; OnPropertyChanged("ErroriXMLUnilav"); }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipitrasformazioniunilav;

        /// <summary>
        /// Its setter raises no notification either, so it only works when assigned before binding.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiTrasformazioniUnilav
        {
            get { return tipitrasformazioniunilav; }
            set { tipitrasformazioniunilav = value; }
        }
        private TrasfUnilav trasformazionecorrente;

        public TrasfUnilav TrasformazioneCorrente
        {
            get { return trasformazionecorrente; }
            set { trasformazionecorrente = value; OnPropertyChanged("TrasformazioneCorrente"); }
        }

        private ObservableCollection<RapportiLavoroUnilav> listaunilav;

        /// <summary>
        /// TipoUnilavCorrente reads this list. When it holds items, changing the UNILAV type asks
        /// whether to empty it first.
        /// </summary>
        public ObservableCollection<RapportiLavoroUnilav> ListaUnilav
        {
            get { return listaunilav; }
            set { listaunilav = value; OnPropertyChanged("ListaUnilav"); }
        }
        private ObservableCollection<SelezioneUnilav> selezioneunilav;

        public ObservableCollection<SelezioneUnilav> SelezioneUnilav
        {
            get { return selezioneunilav; }
            set { selezioneunilav = value; OnPropertyChanged("SelezioneUnilav"); }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> selezionecp2011;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> SelezioneCP2011
        {
            get { return selezionecp2011; }
            set { selezionecp2011 = value; OnPropertyChanged("SelezioneCP2011"); }
        }

        private Caaf caafcorrente;

        /// <summary>
        /// Nothing here ties this value to ListaCaaf, so any instance, or null, can be assigned.
        /// </summary>
        public Caaf CaafCorrente
        {
            get { return caafcorrente; }
            set { caafcorrente = value; OnPropertyChanged("CaafCorrente"); }
        }
        private ObservableCollection<Caaf> listacaaf;

        public ObservableCollection<Caaf> ListaCaaf
        {
            get { return listacaaf; }
            set { listacaaf = value; OnPropertyChanged("ListaCaaf"); }
        }

        /// <summary>
        /// Auto-property with no notification. The view sees a new list only if it is assigned
        /// before binding; changes inside the collection still notify.
        /// </summary>
        public ObservableCollection<Azienda> ListaAziende { get; set; }

        private Azienda aziendadistacco;

        /// <summary>
        /// Picking a different company reloads its detachment data from the provider. The start and
        /// end dates already entered are kept across the reload. Assigning the same company again
        /// changes nothing except raising the notification.
        /// </summary>
        public Azienda AziendaDistacco
        {
            get { return aziendadistacco; }
            set
            {
                // The previous company is kept so the setter can tell a real change from a repeat
                // assignment by comparing with !=.
                var az = aziendadistacco;
                aziendadistacco = value;
                // With no company, the detachment data is replaced by an empty instance rather
                // than left null. Bindings on bridator fields therefore keep a target.
                if (aziendadistacco == null) DatiDistaccoCorrente = new DatiDistacco();
                else if (aziendadistacco != az)
                {
                    // Both dates stay null when there is no current detachment data, so the new
                    // data then starts with no dates.
                    DateTime? dtInizio = null, dtFine=null;
                    // Reads the backing field, not the property, to take the dates from the data
                    // that is about to be replaced.
                    if (datidistaccocorrente != null)
                    {
                        dtInizio = datidistaccocorrente.DataInizioDistacco; ; dtFine = datidistaccocorrente.DataFineDistacco; 
                    }
                    // The reload replaces the whole object. The next two lines then overwrite the
                    // dates it loaded with the ones saved above, so the loaded record's own dates
                    // are discarded.
                    DatiDistaccoCorrente = provider.CaricaDatiDistacco(aziendadistacco.Id);
                    DatiDistaccoCorrente.DataInizioDistacco = dtInizio;
                    DatiDistaccoCorrente.DataFineDistacco = dtFine;
                }
                OnPropertyChanged("AziendaDistacco");
            }
        }




        #region Attivita Cedenti case di Cessione
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> attivitacedenti;

        /// <summary>
        /// Replaced by the IdAziendaCedente setter whenever a new ceding company id is chosen.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> AttivitaCedenti
        {
            get { return attivitacedenti; }
            set { attivitacedenti = value; OnPropertyChanged("AttivitaCedenti"); }
        }
        private Visibility anfvisible;

        /// <summary>
        /// Set by IdAziendaCorrente to Visible or Collapsed. Collapsed also frees the layout space
        /// the control used.
        /// </summary>
        public Visibility anfVisible
        {
            get { return anfvisible; }
            set { anfvisible = value; OnPropertyChanged("anfVisible"); }
        }

        private int? idaziendacedente;

        /// <summary>
        /// The notification fires before the activities load. The provider is called only when the
        /// new id is non-null and differs from the old one. Setting null keeps the previous
        /// AttivitaCedenti list, and setting the same id does not reload it.
        /// </summary>
        public int? IdAziendaCedente
        {
            get { return idaziendacedente; }
            set
            {
                var v = idaziendacedente;
                idaziendacedente = value; OnPropertyChanged("IdAziendaCedente");
                if (idaziendacedente.HasValue && idaziendacedente != v)
                    AttivitaCedenti = provider.CaricaAttivitaCedenti(idaziendacedente);
            }
        }



        private int? idattivitacedente;

        public int? IdAttivitaCedente
        {
            get { return idattivitacedente; }
            set { idattivitacedente = value; OnPropertyChanged("IdAttivitaCedente"); }
        }

        private int? idattivitadestinazione;

        public int? IdAttivitaDestinazione
        {
            get { return idattivitadestinazione; }
            set { idattivitadestinazione = value; OnPropertyChanged("IdAttivitaDestinazione"); }
        }
        private DateTime dataoperazione;

        /// <summary>
        /// Non-nullable, so it holds DateTime.MinValue until assigned.
        /// </summary>
        public DateTime DataOperazione
        {
            get { return dataoperazione; }
            set { dataoperazione = value; OnPropertyChanged("DataOperazione"); }
        }

        /// <summary>
        /// Has no backing field: the value lives in the global
        /// Libreria.InfoGlobali.IdAziendaCorrente, which this class shares with the rest of the
        /// program. Reading it converts the stored value to int?, and null stays null.
        /// </summary>
        public int? IdAziendaCorrente
        {
            get { var id = Libreria.InfoGlobali.IdAziendaCorrente; return id == null ? (int?)null : (int)id; }
            set
            {
                // Assigning null is ignored completely: the global stays as it was, no
                // notification fires and nothing reloads.
                if (value == null) return;
                // The global is stored as a short, so the value must fit the short range.
                Libreria.InfoGlobali.IdAziendaCorrente = (short?)value;
                OnPropertyChanged("IdAziendaCorrente");
                // AziendaFiltro is looked up before the activities are loaded, because bridator Id is
                // used as the key for them a few lines below.
                AziendaFiltro = GetAzienda((short)IdAziendaCorrente);
                // A fresh CambioAziendaProvider is created for each change to refresh the user
                // list. It is separate from the shared provider field used by the other steps.
                var prov = new CambioAziendaProvider();
                prov.AggiornaUtenti();
                // CaricaDati runs after the global id and AziendaFiltro are set, so whatever it
                // loads uses the new company.
                CaricaDati();
                // Depends on AziendaFiltro from the lookup above; if GetAzienda returned null,
                // this line would throw before the filter and ANF visibility are updated.
                AttivitaAziendali = provider.GetAttivitaAziendali(AziendaFiltro.Id);
                // The activity filter is cleared because an activity picked for the old company
                // would not be in the new company's list.
                FiltroAttivita = null;
                // Takes the id back through the getter, so the provider gets the value just
                // written to the global.
                anfVisible = provider.IsAnfVisible(IdAziendaCorrente) ? Visibility.Visible : Visibility.Collapsed;

            }
        }

        private AziendaAttivita filtroattivita;

        /// <summary>
        /// Cleared to null whenever IdAziendaCorrente changes.
        /// </summary>
        public AziendaAttivita FiltroAttivita
        {
            get { return filtroattivita; }
            set { filtroattivita = value; OnPropertyChanged("FiltroAttivita"); }
        }



        #endregion

        #region Instroduzione e stampa UNILAV

        #region Unilav
        private string indirizzounilav;

        public string IndirizzoUnilav
        {
            get { return indirizzounilav; }
            set { indirizzounilav = value; OnPropertyChanged("IndirizzoUnilav"); }
        }

        private RapportiLavoroUnilav rappunilavdamodificare;

        /// <summary>
        /// Plain holder; assigning a record here does not copy its values into the other UNILAV
        /// fields.
        /// </summary>
        public RapportiLavoroUnilav RappUnilavDaModificare
        {
            get { return rappunilavdamodificare; }
            set { rappunilavdamodificare = value; OnPropertyChanged("RappUnilavDaModificare"); }
        }

        private string tipostagionaleunilav;

        public string TipoStagionaleUnilav
        {
            get { return tipostagionaleunilav; }
            set { tipostagionaleunilav = value; OnPropertyChanged("TipoStagionaleUnilav"); }
        }

        private int? giornateagricoliunilav;

        /// <summary>
        /// Nullable, so null can be told apart from zero days.
        /// </summary>
        public int? GiornateAgricoliUnilav
        {
            get { return giornateagricoliunilav; }
            set { giornateagricoliunilav = value; OnPropertyChanged("GiornateAgricoliUnilav"); }
        }


        private DateTime dataunilav;

        /// <summary>
        /// Its label and whether it can be edited are controlled by LabelUnilav and
        /// AbilitaDataUnilav, which TipoUnilavCorrente sets.
        /// </summary>
        public DateTime DataUnilav
        {
            get { return dataunilav; }
            set { dataunilav = value; OnPropertyChanged("DataUnilav"); }
        }

        private DateTime dataimportiextra;

        public DateTime DataImportiExtra
        {
            get { return dataimportiextra; }
            set { dataimportiextra = value; OnPropertyChanged("DataImportiExtra"); }
        }


        private string labelunilav;

        public string LabelUnilav
        {
            get { return labelunilav; }
            set { labelunilav = value; OnPropertyChanged("LabelUnilav"); }
        }

        private bool abilitadataunilav;

        /// <summary>
        /// Set to false by TipoUnilavCorrente for any type outside 1 to 5, and back to true
        /// otherwise.
        /// </summary>
        public bool AbilitaDataUnilav
        {
            get { return abilitadataunilav; }
            set { abilitadataunilav = value; OnPropertyChanged("AbilitaDataUnilav"); }
        }



        private Visibility dataterminerprevistavisible;

        /// <summary>
        /// Besides this setter, TipoUnilavCorrente writes the backing field directly and raises
        /// this notification once it has finished.
        /// </summary>
        public Visibility DataTerminerPrevistaVisible
        {
            get { return dataterminerprevistavisible; }
            set { dataterminerprevistavisible = value; OnPropertyChanged("DataTerminerPrevistaVisible"); }
        }
        private DateTime? datatermineunilav;

        /// <summary>
        /// The end-date notification is raised before the visibility of the dismissal type changes.
        /// Clearing it to null, as TipoUnilavCorrente does, hides that control.
        /// </summary>
        public DateTime? DataTermineUnilav
        {
            get { return datatermineunilav; }
            set
            {
                datatermineunilav = value;
                OnPropertyChanged("DataTermineUnilav");
                // The dismissal type linked to a hiring is visible only while an end date is set.
                // It is hidden again as soon as the date is cleared, and it keeps bridator layout
                // space.
                if (datatermineunilav != null)
                {
                    TipoLicenziamentoAssVisibile = Visibility.Visible;
                }
                else TipoLicenziamentoAssVisibile = Visibility.Hidden;
            }
        }
        private Visibility vardatorinotvisible;

        /// <summary>
        /// TipoUnilavCorrente always sets this and VardatoriVisible to opposite values. Setting one
        /// directly does not change the other.
        /// </summary>
        public Visibility VardatoriNotVisible
        {
            get { return vardatorinotvisible; }
            set { vardatorinotvisible = value; OnPropertyChanged("VardatoriNotVisible"); }
        }

        private Visibility vardatorivisible;

        public Visibility VardatoriVisible
        {
            get { return vardatorivisible; }
            set { vardatorivisible = value; OnPropertyChanged("VardatoriVisible"); }
        }

        private int tipounilavcorrente;

        /// <summary>
        /// Changing the type while ListaUnilav has items asks the user whether to empty it. The new
        /// type is applied whatever the answer, so on No the old items stay under the new type.
        /// Every assignment, even a repeat of the same value, resets the visibilities and clears
        /// DataTermineUnilav, and no question is asked then.
        /// </summary>
        public int TipoUnilavCorrente
        {
            get { return tipounilavcorrente; }
            set
            {
                if (tipounilavcorrente != value && ListaUnilav != null && ListaUnilav.Count > 0)
                {
                    var tt = MessageBox.Show("Non è possibile effettuare più operazioni contemporaneamente. Svuoto la lista?",
                        Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                    if (tt == System.Windows.MessageBoxResult.Yes)
                    {
                        // The list is emptied only on Yes; the meaning of the false argument
                        // depends on SvuotaUnilav.
                        SvuotaUnilav(false);
                    }
                }
                tipounilavcorrente = value;
                var sb = new StringBuilder("Data ");
                AbilitaDataUnilav = true;
                // These three visibilities are written to their fields, bypassing their setters,
                // so the view is not told about the first reset values. Their notifications are
                // raised once at the end, after the switch has decided the final state.
                tipoassunzionevisibile = Visibility.Hidden;
                tipolicenziamentovisibile = Visibility.Hidden;
                dataterminerprevistavisible = Visibility.Hidden;
                // Goes through the property so the DataTermineUnilav setter also hides
                // TipoLicenziamentoAssVisibile.
                DataTermineUnilav = null;
                // Only type 5 swaps the two Vardatori panels and shows the expected end date;
                // every other value, including unknown ones, shows VardatoriNotVisible.
                if (tipounilavcorrente != 5)
                {
                    VardatoriNotVisible = Visibility.Visible;
                    VardatoriVisible = Visibility.Hidden;
                }
                else
                {
                    VardatoriNotVisible = Visibility.Hidden;
                    VardatoriVisible = Visibility.Visible;
                    dataterminerprevistavisible = Visibility.Visible;

                }
                // Each known type appends bridator name to "Data ", so type 2 gives the label "Data
                // Licenziamento". Types 1 and 5 show the expected end date, type 1 also shows the
                // hiring type, and type 2 shows the dismissal type.
                switch (tipounilavcorrente)
                {
                    case 1:
                        sb.Append("Assuzione");
                        dataterminerprevistavisible = Visibility.Visible;
                        tipoassunzionevisibile = Visibility.Visible;
                        break;
                    case 2:
                        sb.Append("Licenziamento");
                        tipolicenziamentovisibile = Visibility.Visible;
                        break;
                    case 3:
                        sb.Append("Fine Rapp. Prec.");
                        break;
                    case 4:
                        sb.Append("Trasformazione");
                        break;
                    case 5:
                        sb.Append("Passaggio");
                        break;

                    // For 0 or any value above 5, the date field is disabled and the label stays
                    // "Data ".
                    default:
                        AbilitaDataUnilav = false;
                        break;
                }
                LabelUnilav = sb.ToString();
                // Raised after the label and visibilities are final, so the view reads a
                // consistent state when it reacts to the type change.
                OnPropertyChanged("TipoUnilavCorrente");
                OnPropertyChanged("TipoAssunzioneVisibile");
                OnPropertyChanged("TipoLicenziamentoVisibile");
                OnPropertyChanged("DataTerminerPrevistaVisible");
            }
        }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiUnilav { get; set; }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipilicenziamentiunilav;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiLicenziamentiUnilav
        {
            get { return tipilicenziamentiunilav; }
            set { tipilicenziamentiunilav = value; OnPropertyChanged("TipiLicenziamentiUnilav"); }
        }

        private bool? urgenteaunilav;

        /// <summary>
        /// The four UNILAV flags are mutually exclusive: setting one to true sets the other three
        /// to false through their setters. Those setters get false, so they clear nothing and the
        /// chain stops. Setting false or null leaves the others alone, since null counts as false
        /// here.
        /// </summary>
        public bool? UrgenteUnilav
        {
            get { return urgenteaunilav; }
            set
            {
                urgenteaunilav = value;
                if (urgenteaunilav.GetValueOrDefault())
                {
                    RettificaUnilav = false;
                    AnnullamentoUnilav = false;
                    ForzaMaggioreUnilav = false;
                }
                OnPropertyChanged("UrgenteUnilav");
            }
        }

        private bool? rettificaunilav;

        /// <summary>
        /// Same exclusivity rule as UrgenteUnilav: true clears Annullamento, Urgente and
        /// ForzaMaggiore.
        /// </summary>
        public bool? RettificaUnilav
        {
            get { return rettificaunilav; }
            set
            {
                rettificaunilav = value;
                if (rettificaunilav.GetValueOrDefault())
                {
                    AnnullamentoUnilav = false;
                    UrgenteUnilav = false;
                    ForzaMaggioreUnilav = false;
                }
                OnPropertyChanged("RettificaUnilav");
            }

        }

        private bool? annullamentoaunilav;

        /// <summary>
        /// Same rule: true clears Rettifica, Urgente and ForzaMaggiore.
        /// </summary>
        public bool? AnnullamentoUnilav
        {
            get { return annullamentoaunilav; }
            set
            {
                annullamentoaunilav = value;
                if (annullamentoaunilav.GetValueOrDefault())
                {
                    RettificaUnilav = false;
                    UrgenteUnilav = false;
                    ForzaMaggioreUnilav = false;
                }
                OnPropertyChanged("AnnullamentoUnilav");
            }
        }

        private bool? forzamaggioreunilav;

        /// <summary>
        /// True clears the other three flags in the same way as its siblings.
        /// </summary>
        public bool? ForzaMaggioreUnilav
        {
            get { return forzamaggioreunilav; }
            set
            {
                forzamaggioreunilav = value;
                if (forzamaggioreunilav.GetValueOrDefault())
                {
                    RettificaUnilav = false;
                    UrgenteUnilav = false;
                    AnnullamentoUnilav = false;
                }
            }
        }

        private string comprecunilav;

        public string ComPrecUnilav
        {
            get { return comprecunilav; }
            set { comprecunilav = value; OnPropertyChanged("ComPrecUnilav"); }
        }

        private string tipolicenziamentounilav;

        /// <summary>
        /// Plain string. It is not cleared when TipoUnilavCorrente hides TipoLicenziamentoVisibile,
        /// so an old value can remain while hidden.
        /// </summary>
        public string TipoLicenziamentoUnilav
        {
            get { return tipolicenziamentounilav; }
            set { tipolicenziamentounilav = value; OnPropertyChanged("TipoLicenziamentoUnilav"); }
        }
        private Visibility tipolicenziamentoassvisibile;

        /// <summary>
        /// Driven by DataTermineUnilav: Visible while an end date is set, Hidden otherwise.
        /// </summary>
        public Visibility TipoLicenziamentoAssVisibile
        {
            get { return tipolicenziamentoassvisibile; }
            set { tipolicenziamentoassvisibile = value; OnPropertyChanged("TipoLicenziamentoAssVisibile"); }
        }

        private Visibility tipolicenziamentovisibile;

        /// <summary>
        /// Made Visible by TipoUnilavCorrente only for type 2, and Hidden for every other type.
        /// </summary>
        public Visibility TipoLicenziamentoVisibile
        {
            get { return tipolicenziamentovisibile; }
            set { tipolicenziamentovisibile = value; OnPropertyChanged("TipoLicenziamentoVisibile"); }
        }


        private Visibility tipoassunzionevisibile;

        /// <summary>
        /// Made Visible by TipoUnilavCorrente only for type 1, and Hidden for every other type.
        /// </summary>
        public Visibility TipoAssunzioneVisibile
        {
            get { return tipoassunzionevisibile; }
            set { tipoassunzionevisibile = value; OnPropertyChanged("TipoAssunzioneVisibile"); }
        }
        #endregion

        private ObservableCollection<Rapportilavorodatiannuali> rapportodatiannuali;

        public ObservableCollection<Rapportilavorodatiannuali> RapportoDatiAnnuali
        {
            get { return rapportodatiannuali; }
            set { rapportodatiannuali = value; OnPropertyChanged("RapportoDatiAnnuali"); }
        }

        private List<int> listaannidatiannuali;

        /// <summary>
        /// A plain List, so items added or removed are not reported to the view; only replacing the
        /// whole list notifies.
        /// </summary>
        public List<int> ListaAnniDatiAnnuali
        {
            get { return listaannidatiannuali; }
            set { listaannidatiannuali = value; OnPropertyChanged("ListaAnniDatiAnnuali"); }
        }

        private Rapportilavorodatiannuali rapportodatoannualecorrente;

        public Rapportilavorodatiannuali RapportoDatoAnnualeCorrente
        {
            get { return rapportodatoannualecorrente; }
            set { rapportodatoannualecorrente = value; OnPropertyChanged("RapportoDatoAnnualeCorrente"); }
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> AltreAssicurazioniCollaboratori { get; set; }

        #region Ratei
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiRatei { get; set; }
        public ObservableCollection<TabellaSelezionabile> TipiRateiStampa { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> SituazioneRatei { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipoMesiApplicazioneRatei { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiStampaRatei { get; set; }

        private bool datiobbligatoriratei;

        private bool abilitanuovo;

        /// <summary>
        /// Plain flag for the view; nothing in this class reads or changes it.
        /// </summary>
        public bool AbilitaNuovo
        {
            get { return abilitanuovo; }
            set { abilitanuovo = value; OnPropertyChanged("AbilitaNuovo"); }
        }

        private ObservableCollection<Rapportilavororatei> ratei;

        public ObservableCollection<Rapportilavororatei> Ratei
        {
            get { return ratei; }
            set { ratei = value; OnPropertyChanged("Ratei"); }
        }
        private Rapportilavororatei rateocorrente;

        /// <summary>
        /// Independent of RapportoLavoroRateoCorrente; nothing keeps the two current-accrual
        /// properties in step.
        /// </summary>
        public Rapportilavororatei RateoCorrente
        {
            get { return rateocorrente; }
            set { rateocorrente = value; OnPropertyChanged("RateoCorrente"); }
        }


        private Rapportilavororatei rapportolavororateocorrente;

        public Rapportilavororatei RapportoLavoroRateoCorrente
        {
            get { return rapportolavororateocorrente; }
            set { rapportolavororateocorrente = value; OnPropertyChanged("RapportoLavoroRateoCorrente"); }
        }
        private ObservableCollection<Rapportilavororatei> rapportolavororatei;

        /// <summary>
        /// Separate from Ratei; the two collections are replaced on their own and are not
        /// synchronised here.
        /// </summary>
        public ObservableCollection<Rapportilavororatei> RapportoLavoroRatei
        {
            get { return rapportolavororatei; }
            set { rapportolavororatei = value; OnPropertyChanged("RapportoLavoroRatei"); }
        }
        #endregion

        #region Rapporti precedenti
        private Rapportilavoroprecedenti rapportoprecedentecorrente;

        /// <summary>
        /// Selected previous relationship. Nothing checks that it belongs to RapportiPrecedenti.
        /// </summary>
        public Rapportilavoroprecedenti RapportoPrecedenteCorrente
        {
            get { return rapportoprecedentecorrente; }
            set { rapportoprecedentecorrente = value; OnPropertyChanged("RapportoPrecedenteCorrente"); }
        }

        private ObservableCollection<Rapportilavoroprecedenti> rapportiprecedenti;

        public ObservableCollection<Rapportilavoroprecedenti> RapportiPrecedenti
        {
            get { return rapportiprecedenti; }
            set { rapportiprecedenti = value; OnPropertyChanged("RapportiPrecedenti"); }
        }
        #endregion

        private Rapportilavoroinfoagg infoaggcorrente;

        public Rapportilavoroinfoagg InfoaggCorrente
        {
            get { return infoaggcorrente; }
            set { infoaggcorrente = value; OnPropertyChanged("InfoaggCorrente"); }
        }

        private ObservableCollection<Rapportilavoroinfoagg> listaarretratiinps;

        /// <summary>
        /// Holds Rapportilavoroinfoagg items, the same type as InfoaggCorrente, but the two are not
        /// linked by this class.
        /// </summary>
        public ObservableCollection<Rapportilavoroinfoagg> ListaArretratiINPS
        {
            get { return listaarretratiinps; }
            set { listaarretratiinps = value; OnPropertyChanged("ListaArretratiINPS"); }
        }

        #region Tabelle

        #region DatiEmens

        /// <summary>
        /// Auto-property without notification, like the other lookup tables in this region; the
        /// view sees only what is present when it binds.
        /// </summary>
        public ObservableCollection<int> AnniSelezione { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiAttivitaCollaboratoriUniemens { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiRapportoCollaboratoriUniemens { get; set; }
        #endregion

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> Capitanerie { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LuoghiStipula { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> CategorieUnimare { get; set; }
        public ObservableCollection<GestioneAnagrafica.Model.Comuni> Comuni { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> QualificheProfessionali { get; set; }

        #region Qualifiche

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tabellacP2011;

        /// <summary>
        /// The CP2011, CP2021 and Unimare qualification tables are kept separately, and each one's
        /// setter notifies the view on its own.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TabellaCP2011
        {
            get { return tabellacP2011; }
            set { tabellacP2011 = value; OnPropertyChanged("TabellaCP2011"); }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tabellacP2021;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TabellaCP2021
        {
            get { return tabellacP2021; }
            set { tabellacP2021 = value; OnPropertyChanged("TabellaCP2021"); }
        }


        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tabellacpunimare;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TabellaCPUnimare
        {
            get { return tabellacpunimare; }
            set { tabellacpunimare = value; OnPropertyChanged("TabellaCPUnimare"); }
        }
        #endregion

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> Questure { get; set; }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipologiecontrattuali;

        /// <summary>
        /// Unlike the neighbouring auto-property tables, this one notifies on replacement, so it
        /// can be reloaded after the view has bound.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipologieContrattuali
        {
            get { return tipologiecontrattuali; }
            set { tipologiecontrattuali = value; OnPropertyChanged("TipologieContrattuali"); }
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiAssunzioneUniemens { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiLicenziamentoUniemens { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiLavoratoreUniemens { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiLavoratoreStatisticoUniemens { get; set; }

        #region Presenze
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> GiorniSettimana { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiSettimana { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiPartTime { get; set; }
        /// <summary>
        /// Elenco dei tipi presenze UNIEMENS
        /// </summary>
        public ObservableCollection<TipiPresenze> LTipiPresenze { get; set; }
        #endregion

        #endregion

        private Valoripaga valorepagaattivitacorrente;

        public Valoripaga ValorePagaAttivitaCorrente
        {
            get { return valorepagaattivitacorrente; }
            set { valorepagaattivitacorrente = value; OnPropertyChanged("ElementoRetributivoAttivitaCorrente"); }
        }

        private string labelvalorepaga;

        /// <summary>
        /// Text shown with the pay value; it is not derived from ValorePagaAttivitaCorrente here.
        /// </summary>
        public string LabelValorePaga
        {
            get { return labelvalorepaga; }
            set { labelvalorepaga = value; OnPropertyChanged("LabelValorePaga"); }
        }


        private ObservableCollection<Valoripaga> valoripagattivita;

        /// <summary>
        /// Replacing this collection does not reset ValorePagaAttivitaCorrente, so the selection
        /// may refer to an item that is no longer in the list.
        /// </summary>
        public ObservableCollection<Valoripaga> ValoriPagaAttivita
        {
            get { return valoripagattivita; }
            set { valoripagattivita = value; OnPropertyChanged("ValoriPagaAttivita"); }
        }

        private ObservableCollection<Elementiretributivi> elementiretributivi;

        public ObservableCollection<Elementiretributivi> ElementiRetributivi
        {
            get { return elementiretributivi; }
            set { elementiretributivi = value; OnPropertyChanged("ElementiRetributivi"); }
        }
        private bool istrasleggere;




        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiCompensiCollaboratori { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiMinimali { get; set; }

        #region Tipi Retribuzione
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipiretribuzione;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiRetribuzione
        {
            get { return tipiretribuzione; }
            set { tipiretribuzione = value; OnPropertyChanged("TipiRetribuzione"); }
        }

        #endregion

        private ObservableCollection<VociPagaSelezioni> strutture;

        /// <summary>
        /// Notifies on replacement, so a rebuilt list reaches a view that is already bound.
        /// </summary>
        public ObservableCollection<VociPagaSelezioni> Strutture
        {
            get { return strutture; }
            set { strutture = value; OnPropertyChanged("Strutture"); }
        }


        #region Centro di costo

        private ObservableCollection<CentroDiCosto> centridicosto;

        /// <summary>
        /// Notifies on replacement like the other current-company lists.
        /// </summary>
        public ObservableCollection<CentroDiCosto> CentriDiCosto
        {
            get { return centridicosto; }
            set { centridicosto = value; OnPropertyChanged("CentriDiCosto"); }
        }
        #endregion

        #region Attivita Azienda

        private ObservableCollection<Model.AziendaAttivita> attivitaaziendali;

        /// <summary>
        /// Replaced by the IdAziendaCorrente setter with the activities of the new company.
        /// </summary>
        public ObservableCollection<Model.AziendaAttivita> AttivitaAziendali
        {
            get { return attivitaaziendali; }
            set { attivitaaziendali = value; OnPropertyChanged("AttivitaAziendali"); }
        }
        private Model.AziendaAttivita attivitaaziendalecorrente;

        /// <summary>
        /// Not cleared when AttivitaAziendali is replaced, unlike FiltroAttivita, so it may still
        /// point at an activity of the previous company.
        /// </summary>
        public Model.AziendaAttivita AttivitaAziendaleCorrente
        {
            get { return attivitaaziendalecorrente; }
            set { attivitaaziendalecorrente = value; OnPropertyChanged("AttivitaAziendaleCorrente"); }
        }


        #endregion


        #endregion
    }
}
