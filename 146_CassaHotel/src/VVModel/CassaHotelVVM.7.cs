/*
 * Holds the bindable state of the hotel cash-desk view model: filter values, lookup lists, the
 * selected records and boolean flags that a WPF view binds to. Most properties store a backing
 * field and raise PropertyChanged so bindings refresh. A few setters also move data. Setting the
 * structure filter reloads the services list and re-triggers the date filter. A change of the date
 * filter reloads the cash documents from the provider and moves the date scrollbar. The sezionale,
 * cassa and document-type filters only re-apply the in-memory view filter through VediListaCassa,
 * which also rewrites the document count.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using CassaHotel.DataAccess;
using CassaHotel.Model;
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.PartiteAperte;
using GestioneAnagrafica.VVModel;
using GestioneAnagrafica.Model;
using LibreriaHotel.Model;
using LibreriaHotel.VVModel;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.VVModel;
using Libreria.Model;
using Libreria.DataAccess;
using Libreria.Data_Service;
using LibreriaModelStampe.xaml;
using LibreriaStampe;
using LibreriaModelStampe.Model;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Plain auto-property with no change notification: a value assigned from code is not
        /// pushed to a binding. CassaAnnullamento, CassaStornoParziale, DatiGeneraliHotel,
        /// ListaTipoInvio and RispostaRT behave the same way.
        /// </summary>
        public bool swStornoAcconto { get; set; }
        /// <summary>
        /// Filtered view over ListaCassa, obtained again by VediListaCassa each time a filter or
        /// the list changes. It is a public field rather than a property, so code reads it directly
        /// and no change notification is raised when it is replaced.
        /// </summary>
        public ICollectionView ListaCassaView;
        private Visibility visibilitaacconto;
        private System.Windows.Controls.Primitives.ScrollBar scrollodata;

        /// <summary>
        /// Raised through OnPropertyChanged with nameof(...) names, so renaming a property keeps
        /// its notification in step. The event stays null until a binding or other listener
        /// subscribes.
        /// </summary>
        public event PropertyChangedEventHandler? PropertyChanged;
        /// <summary>
        /// The setter has no equality check, so it notifies on every assignment, even when the same
        /// Visibility is written again.
        /// </summary>
        public Visibility VisibilitaAcconto
        {
            get
            {
                return visibilitaacconto;
            }
            set
            {
                visibilitaacconto = value;
                OnPropertyChanged(nameof(VisibilitaAcconto));
            }

        }

        /// <summary>
        /// Holds the date ScrollBar control itself. The DataFiltro setter writes its Value whenever
        /// the date changes and skips that step while this is null, so dates can be set before the
        /// view attaches the scrollbar.
        /// </summary>
        public System.Windows.Controls.Primitives.ScrollBar ScrolloData
        {
            get
            {
                return scrollodata;
            }
            set
            {
                scrollodata = value;
                OnPropertyChanged(nameof(ScrolloData));
            }

        }

        /// <summary>
        /// Supplies DataLavoro, the working date that both the service end-date filter and the
        /// scrollbar offset compare against. It is read without a null check whenever a non-null
        /// structure is set and whenever the date changes while ScrolloData is attached, so it must
        /// be assigned before either happens.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }
        //Pila di userControl per aggiornare la pagina in cui andare indietro
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data access used inside the StrutturaFiltro and DataFiltro setters, with no null check.
        /// It must be assigned before a non-null structure is set or a non-zero date is set while a
        /// structure is selected.
        /// </summary>
        private CassaHotelProvider provider;
        private Strutturericettive strutturafiltro;
        /// <summary>
        /// Setting this reloads the services for the structure and forces a reload of ListaCassa
        /// for the same date. The backing field is written first, so the DataFiltro setter already
        /// sees the new structure's Id when it reloads.
        /// </summary>
        public Strutturericettive StrutturaFiltro
        {
            get
            {
                return strutturafiltro;
            }
            set
            {
                strutturafiltro = value;
                OnPropertyChanged(nameof(StrutturaFiltro));
                // The date is set to MinValue and then back to its previous value so that the
                // DataFiltro setter sees two real changes and reloads the documents for the new
                // structure. If DataFiltro already held MinValue, neither assignment counts as a
                // change and no reload happens. The intermediate step also raises a DataFiltro
                // notification, and with a scrollbar attached it briefly moves the scrollbar
                // before the restored value overwrites it.
                DateTime dt = DataFiltro;
                DataFiltro = DateTime.MinValue;
                DataFiltro = dt;
                // A null structure leaves ListaServizi as it was: the previous structure's
                // services stay on the list.
                if (value != null)
                {
                    // ListaServizi is assigned twice, first with the full list from the provider
                    // and then with the filtered copy, so two notifications go out. The filtered
                    // collection is the one that stays bound.
                    ListaServizi = provider.CaricaServizi(strutturafiltro.Id);

                    // A service stays in the list while bridator end-of-use date is unset or zero, or
                    // falls on or after the working date. A service that ends on the working date
                    // itself is still offered.
                    ListaServizi = new ObservableCollection<Servizi>(ListaServizi.Where(x => FunzioniNumeriche.IsNullOrZero(x.DataFineUtilizzo) || x.DataFineUtilizzo >= DatiGeneraliHotel.DataLavoro));
                }
                
            }
        }

        private string numerodocumenti;
        /// <summary>
        /// Written only by VediListaCassa as the count of documents that pass the view filter
        /// followed by " DOCUMENTI", e.g. 12 visible rows give "12 DOCUMENTI".
        /// </summary>
        public string NumeroDocumenti
        {
            get
            {
                return numerodocumenti;
            }
            set
            {
                numerodocumenti = value;
                OnPropertyChanged(nameof(NumeroDocumenti));
            }
        }
        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get
            {
                return listastrutture;
            }
            set
            {
                listastrutture = value;
                OnPropertyChanged(nameof(ListaStrutture));
            }
        }
        private DateTime datafiltro;
        /// <summary>
        /// The selected cash date. A real change reloads ListaCassa from the provider and
        /// repositions ScrolloData. Writing the same value only raises the notification.
        /// </summary>
        public DateTime DataFiltro
        {
            get
            {
                return datafiltro;
            }
            set
            {
                // The old value is kept to detect a real change. The notification is raised before
                // the comparison, so it fires even when the same date is written again, but the
                // reload and the scrollbar update run only on a real change.
                DateTime dt = datafiltro;
                datafiltro = value;
                OnPropertyChanged(nameof(DataFiltro));
                if (dt != datafiltro)
                {
                    // A reload needs both a selected structure and a non-zero date.
                    // TipoIncassoContanti is read at this moment, so it must be set before the
                    // date changes for the load to use it. Changing TipoIncassoContanti alone
                    // triggers no reload.
                    if (StrutturaFiltro != null && !FunzioniNumeriche.IsNullOrZero(datafiltro))
                    {
                        // ListaCassa now points to a new collection, so VediListaCassa must follow
                        // to obtain the view of that collection and put the filter and the
                        // document count on it.
                        ListaCassa = provider.CaricaCassa(StrutturaFiltro.Id, DataFiltro, TipoIncassoContanti);
                        VediListaCassa();
                    }
                    if (ScrolloData != null)
                    {
                        // The scrollbar value is the day offset divided by 10, positive when the
                        // filter date is before the working date and negative when it is after. It
                        // stays 0 when the two dates are equal. For example, 15 days before the
                        // working date gives 1.5, and 5 days after gives -0.5. TimeSpan.Days drops
                        // partial days, so a 36-hour gap counts as 1 day, i.e. 0.1.
                        double val = 0;
                        if (DatiGeneraliHotel.DataLavoro > datafiltro)
                            val = (DatiGeneraliHotel.DataLavoro.Subtract(datafiltro).Days) / 10.0;
                        if (DatiGeneraliHotel.DataLavoro < datafiltro)
                            val = (datafiltro.Subtract(DatiGeneraliHotel.DataLavoro).Days) / 10.0 * -1;
                        ScrolloData.Value = val;
                    }
                }
            }
        }
        /// <summary>
        /// Rebuilds the filtered view and the document count from the current ListaCassa. It runs
        /// after every reload and after every change of the sezionale, cassa or document-type
        /// filter, and it never calls the provider.
        /// </summary>
        private void VediListaCassa()
        {
            // For the same ListaCassa instance WPF returns the same shared default view, so every
            // control bound to that collection sees the filter set here. After ListaCassa is
            // replaced, a new view is returned.
            ListaCassaView = CollectionViewSource.GetDefaultView(ListaCassa);
            // Assigning Filter makes the view re-run ListaCassaFiltro over every item, even when
            // the same method is assigned again. This is how new filter values take effect.
            ListaCassaView.Filter = ListaCassaFiltro;
            // Enumerates the filtered view, so only documents that pass ListaCassaFiltro are
            // counted, not the whole ListaCassa.
            NumeroDocumenti = ListaCassaView.Cast<Model.Cassa>().Count().ToString() + " DOCUMENTI";
        }

        private short? sezionalefiltro;
        /// <summary>
        /// Filtering on this value is done in memory by VediListaCassa. The equality check means
        /// writing the same value, including null over null, neither notifies nor re-filters.
        /// </summary>
        public short? SezionaleFiltro
        {
            get
            {
                return sezionalefiltro;
            }
            set
            {
                if (sezionalefiltro != value)
                {
                    sezionalefiltro = value;
                    OnPropertyChanged(nameof(SezionaleFiltro));
                    VediListaCassa();
                }
            }
        }

        private short? cassafiltro;
        /// <summary>
        /// Same pattern as SezionaleFiltro: only a real change notifies and re-applies the
        /// in-memory filter. No data is reloaded.
        /// </summary>
        public short? CassaFiltro
        {
            get
            {
                return cassafiltro;
            }
            set
            {
                if (cassafiltro != value)
                {
                    cassafiltro = value;
                    OnPropertyChanged(nameof(CassaFiltro));
                    VediListaCassa();
                }
            }
        }
        private ObservableCollection<Tabelle> listatipidocumento;
        public ObservableCollection<Tabelle> ListaTipiDocumento
        {
            get
            {
                return listatipidocumento;
            }
            set
            {
                listatipidocumento = value;
                OnPropertyChanged(nameof(ListaTipiDocumento));
            }
        }
        private Tabelle tipodocumentofiltro;
        /// <summary>
        /// The selected document type for the list filter. It is compared by Codice rather than by
        /// reference.
        /// </summary>
        public Tabelle TipoDocumentoFiltro
        {
            get
            {
                return tipodocumentofiltro;
            }
            set
            {
                // The change is applied when exactly one side is null or both are set with
                // different Codice. For example: null to X is applied, X to null is applied, X to
                // Y is applied if their codes differ. A different instance carrying the same
                // Codice is ignored, and the old instance is kept.
                if (tipodocumentofiltro != value && !(tipodocumentofiltro==null && value==null) && (tipodocumentofiltro == null || value == null || value.Codice!=tipodocumentofiltro.Codice))
                {
                    tipodocumentofiltro = value;
                    OnPropertyChanged(nameof(TipoDocumentoFiltro));
                    VediListaCassa();
                }
            }
        }
        private ObservableCollection<Tabelle> listatipidocumentonuovi;
        public ObservableCollection<Tabelle> ListaTipiDocumentoNuovi
        {
            get
            {
                return listatipidocumentonuovi;
            }
            set
            {
                listatipidocumentonuovi = value;
                OnPropertyChanged(nameof(ListaTipiDocumentoNuovi));
            }
        }

        private Tabelle tipodocumentocorrente;
        public Tabelle TipoDocumentoCorrente
        {
            get
            {
                return tipodocumentocorrente;
            }
            set
            {
                tipodocumentocorrente = value;
                OnPropertyChanged(nameof(TipoDocumentoCorrente));
            }
        }

        private ObservableCollection<Tabelle> listatipiricevute;
        public ObservableCollection<Tabelle> ListaTipiRicevute
        {
            get
            {
                return listatipiricevute;
            }
            set
            {
                listatipiricevute = value;
                OnPropertyChanged(nameof(ListaTipiRicevute));
            }
        }

        /// <summary>
        /// The setter only stores the collection and notifies. It does not rebuild ListaCassaView,
        /// so code that replaces the list must call VediListaCassa afterwards, as the DataFiltro
        /// setter does.
        /// </summary>
        private ObservableCollection<Cassa> listacassa;
        public ObservableCollection<Cassa> ListaCassa
        {
            get
            {
                return listacassa;
            }
            set
            {
                listacassa = value;
                OnPropertyChanged(nameof(ListaCassa));
            }
        }

        private Cassa cassacorrente;
        public Cassa CassaCorrente
        {
            get
            {
                return cassacorrente;
            }
            set
            {
                cassacorrente = value;
                OnPropertyChanged(nameof(CassaCorrente));
            }
        }
        private Cassa cassaoriginale;
        public Cassa CassaOriginale
        {
            get
            {
                return cassaoriginale;
            }
            set
            {
                cassaoriginale = value;
                OnPropertyChanged(nameof(CassaOriginale));
            }
        }

        /// <summary>
        /// Both are set without notification, so the UI is not told when they change.
        /// </summary>
        public Cassa CassaAnnullamento { get; set; }
        public Cassa CassaStornoParziale { get; set; }

        private ObservableCollection<Tipiincassi> listatipiincasso;
        /// <summary>
        /// Each list setter replaces the whole collection reference and notifies once. Items added
        /// to or removed from an existing ObservableCollection reach bindings through that
        /// collection's own events instead.
        /// </summary>
        public ObservableCollection<Tipiincassi> ListaTipiIncasso
        {
            get
            {
                return listatipiincasso;
            }
            set
            {
                listatipiincasso = value;
                OnPropertyChanged(nameof(ListaTipiIncasso));
            }
        }

        private ObservableCollection<Tipiincassi> listatipiincassocompleta;
        public ObservableCollection<Tipiincassi> ListaTipiIncassoCompleta
        {
            get
            {
                return listatipiincassocompleta;
            }
            set
            {
                listatipiincassocompleta = value;
                OnPropertyChanged(nameof(ListaTipiIncassoCompleta));
            }
        }
        private Tipiincassi tipoincassocontanti;
        /// <summary>
        /// Passed to CaricaCassa when the date filter reloads the documents. Assigning it does not
        /// trigger a reload by itself.
        /// </summary>
        public Tipiincassi TipoIncassoContanti
        {
            get
            {
                return tipoincassocontanti;
            }
            set
            {
                tipoincassocontanti = value;
                OnPropertyChanged(nameof(TipoIncassoContanti));
            }
        }
        private Tipiincassi tipoincassosplitpayment;
        public Tipiincassi TipoIncassoSplitPayment
        {
            get
            {
                return tipoincassosplitpayment;
            }
            set
            {
                tipoincassosplitpayment = value;
                OnPropertyChanged(nameof(TipoIncassoSplitPayment));
            }
        }
        private Tipiincassi tipoincassobonusvacanza;
        public Tipiincassi TipoIncassoBonusVacanza
        {
            get
            {
                return tipoincassobonusvacanza;
            }
            set
            {
                tipoincassobonusvacanza = value;
                OnPropertyChanged(nameof(TipoIncassoBonusVacanza));
            }
        }
        private Tipiincassi tipoincassoda;
        public Tipiincassi TipoIncassoDa
        {
            get
            {
                return tipoincassoda;
            }
            set
            {
                tipoincassoda = value;
                OnPropertyChanged(nameof(TipoIncassoDa));
            }
        }
        private Tipiincassi tipoincassoa;
        public Tipiincassi TipoIncassoA
        {
            get
            {
                return tipoincassoa;
            }
            set
            {
                tipoincassoa = value;
                OnPropertyChanged(nameof(TipoIncassoA));
            }
        }
        private bool swabilitaincasso;
        /// <summary>
        /// This and the other sw* flags below are notifying booleans whose setters start no loading
        /// or filtering. Whatever sets them must also do any related work.
        /// </summary>
        public bool swAbilitaIncasso
        {
            get
            {
                return swabilitaincasso;
            }
            set
            {
                swabilitaincasso = value;
                OnPropertyChanged(nameof(swAbilitaIncasso));
            }
        }

        private Cassaincassi cassaincassicorrente;
        public Cassaincassi CassaIncassiCorrente
        {
            get
            {
                return cassaincassicorrente;
            }
            set
            {
                cassaincassicorrente = value;
                OnPropertyChanged(nameof(CassaIncassiCorrente));
            }
        }
        private bool swabilitasospeso;
        public bool swAbilitaSospeso
        {
            get
            {
                return swabilitasospeso;
            }
            set
            {
                swabilitasospeso = value;
                OnPropertyChanged(nameof(swAbilitaSospeso));
            }
        }
        private bool swabilitadettaglio;
        public bool swAbilitaDettaglio
        {
            get
            {
                return swabilitadettaglio;
            }
            set
            {
                swabilitadettaglio = value;
                OnPropertyChanged(nameof(swAbilitaDettaglio));
            }
        }
        private bool swabilitamodifica;
        public bool swAbilitaModifica
        {
            get
            {
                return swabilitamodifica;
            }
            set
            {
                swabilitamodifica = value;
                OnPropertyChanged(nameof(swAbilitaModifica));
            }
        }
        private bool swabilitavariazione;
        public bool swAbilitaVariazione
        {
            get
            {
                return swabilitavariazione;
            }
            set
            {
                swabilitavariazione = value;
                OnPropertyChanged(nameof(swAbilitaVariazione));
            }
        }

        private Partite sospesocorrente;
        public Partite SospesoCorrente
        {
            get
            {
                return sospesocorrente;
            }
            set
            {
                sospesocorrente = value;
                OnPropertyChanged(nameof(SospesoCorrente));
            }
        }

        private ObservableCollection<Clifor> listaclifor;
        public ObservableCollection<Clifor> ListaClifor
        {
            get
            {
                return listaclifor;
            }
            set
            {
                listaclifor = value;
                OnPropertyChanged(nameof(ListaClifor));
            }
        }
        private ObservableCollection<Clifor> listacliforcompleta;
        public ObservableCollection<Clifor> ListaCliforCompleta
        {
            get
            {
                return listacliforcompleta;
            }
            set
            {
                listacliforcompleta = value;
                OnPropertyChanged(nameof(ListaCliforCompleta));
            }
        }
        private ObservableCollection<Codiciiva> listacodiciiva;
        public ObservableCollection<Codiciiva> ListaCodiciIva
        {
            get
            {
                return listacodiciiva;
            }
            set
            {
                listacodiciiva = value;
                OnPropertyChanged(nameof(ListaCodiciIva));
            }
        }
        private Cassadettaglio cassadettagliocorrente;
        public Cassadettaglio CassaDettaglioCorrente
        {
            get
            {
                return cassadettagliocorrente;
            }
            set
            {
                cassadettagliocorrente = value;
                OnPropertyChanged(nameof(CassaDettaglioCorrente));
            }
        }
        private ObservableCollection<Servizi> listaservizi;
        public ObservableCollection<Servizi> ListaServizi
        {
            get
            {
                return listaservizi;
            }
            set
            {
                listaservizi = value;
                OnPropertyChanged(nameof(ListaServizi));
            }
        }
        private ObservableCollection<Reparti> listareparticompleta;
        public ObservableCollection<Reparti> ListaRepartiCompleta
        {
            get
            {
                return listareparticompleta;
            }
            set
            {
                listareparticompleta = value;
                OnPropertyChanged(nameof(ListaRepartiCompleta));
            }
        }
        private ObservableCollection<Reparti> listareparti;
        public ObservableCollection<Reparti> ListaReparti
        {
            get
            {
                return listareparti;
            }
            set
            {
                listareparti = value;
                OnPropertyChanged(nameof(ListaReparti));
            }
        }
        private ObservableCollection<ContiHotel> listaconti;
        public ObservableCollection<ContiHotel> ListaConti
        {
            get
            {
                return listaconti;
            }
            set
            {
                listaconti = value;
                OnPropertyChanged(nameof(ListaConti));
            }
        }

        private ObservableCollection<Anagrafica> listaanagrafica;
        public ObservableCollection<Anagrafica> ListaAnagrafica
        {
            get
            {
                return listaanagrafica;
            }
            set
            {
                listaanagrafica = value;
                OnPropertyChanged(nameof(ListaAnagrafica));
            }
        }
        private ObservableCollection<Anagrafica> listaanagraficatutte;
        public ObservableCollection<Anagrafica> ListaAnagraficaTutte
        {
            get
            {
                return listaanagraficatutte;
            }
            set
            {
                listaanagraficatutte= value;
                OnPropertyChanged(nameof(ListaAnagraficaTutte));
            }
        }
        private bool swcontomodificato;
        public bool swContoModificato
        {
            get
            {
                return swcontomodificato;
            }
            set
            {
                swcontomodificato= value;
                OnPropertyChanged(nameof(swContoModificato));
            }
        }
        private Cassa cassaprecedente;
        public Cassa CassaPrecedente
        {
            get
            {
                return cassaprecedente;
            }
            set
            {
                cassaprecedente = value;
                OnPropertyChanged(nameof(CassaPrecedente));
            }
        }
        private ObservableCollection<ContiDifferiti> listacontidifferiti;
        public ObservableCollection<ContiDifferiti> ListaContiDifferiti
        {
            get
            {
                return listacontidifferiti;

            }
            set
            {
                listacontidifferiti = value;
                OnPropertyChanged(nameof(ListaContiDifferiti));
            }
        }
        private ContiDifferiti contidifferiticorrente;
        public ContiDifferiti ContiDifferitiCorrente
        {
            get
            {
                return contidifferiticorrente;
            }
            set
            {
                contidifferiticorrente = value;
                OnPropertyChanged(nameof(ContiDifferitiCorrente));
            }
        }

        private bool selezionatuttofd;
        /// <summary>
        /// Setting this only stores the value and notifies. It changes no item in
        /// ListaContiDifferiti.
        /// </summary>
        public bool SelezionaTuttoFD
        {
            get
            {
                return selezionatuttofd;

            }
            set
            {
                selezionatuttofd = value;
                OnPropertyChanged(nameof(SelezionaTuttoFD));
            }
        }

        private bool swtipodocumentomodificabile;
        public bool swTipoDocumentoModificabile
        {
            get
            {
                return swtipodocumentomodificabile;

            }
            set
            {
                swtipodocumentomodificabile = value;
                OnPropertyChanged(nameof(swTipoDocumentoModificabile));
            }
        }
        private string packagenumberfiltro;
        /// <summary>
        /// Unlike DataFiltro and the sezionale, cassa and document-type filters, setting this value
        /// neither reloads nor re-filters anything.
        /// </summary>
        public string PackageNumberFiltro
        {
            get
            {
                return packagenumberfiltro;
            }
            set
            {
                packagenumberfiltro = value;
                OnPropertyChanged(nameof(PackageNumberFiltro));
            }
        }
        private ObservableCollection<Destinatari> listaospiti;
        public ObservableCollection<Destinatari> ListaOspiti
        {
            get
            {
                return listaospiti;

            }
            set
            {
                listaospiti = value;
                OnPropertyChanged(nameof(ListaOspiti));
            }
        }
        private Destinatari ospitecorrente;
        public Destinatari OspiteCorrente
        {
            get
            {
                return ospitecorrente;
            }
            set
            {
                ospitecorrente = value;
                OnPropertyChanged(nameof(OspiteCorrente));
            }
        }
        private ObservableCollection<Cassaacconti> listacassaacconti;
        public ObservableCollection<Cassaacconti> ListaCassaAcconti
        {
            get
            {
                return listacassaacconti;
            }
            set
            {
                listacassaacconti = value;
                OnPropertyChanged(nameof(ListaCassaAcconti));
            }
        }
        private Cassaacconti cassaaccontocorrente;
        public Cassaacconti CassaAccontoCorrente
        {
            get
            {
                return cassaaccontocorrente;
            }
            set
            {
                cassaaccontocorrente = value;
                OnPropertyChanged(nameof(CassaAccontoCorrente));
            }
        }
        private bool swcaricamentoterminato;
        /// <summary>
        /// Only stores and notifies, with no equality check, so listeners are told even when the
        /// same value is written again.
        /// </summary>
        public bool swCaricamentoTerminato
        {
            get
            {
                return swcaricamentoterminato;
            }
            set
            {
                swcaricamentoterminato = value;
                OnPropertyChanged(nameof(swCaricamentoTerminato));
            }
        }
        private Clifor cliforcorrente;
        public Clifor CliforCorrente
        {
            get
            {
                return cliforcorrente;

            }
            set
            {
                cliforcorrente = value;
                OnPropertyChanged(nameof(CliforCorrente));
            }
        }

        private ObservableCollection<Scadenze> listascadenze;
        public ObservableCollection<Scadenze> ListaScadenze
        {
            get
            {
                return listascadenze;
            }
            set
            {
                listascadenze = value;
                OnPropertyChanged(nameof(ListaScadenze));
            }
        }

        private Scadenze incpagcorrente;
        public Scadenze IncPagCorrente
        {
            get
            {
                return incpagcorrente;
            }
            set
            {
                incpagcorrente = value;
                OnPropertyChanged(nameof(IncPagCorrente));
            }
        }

        private decimal totaleimporto;
        /// <summary>
        /// Stored as given. Neither this nor TotaleAbbuono is recomputed when ListaScadenze
        /// changes, so code that changes the schedule list must also update the totals.
        /// </summary>
        public decimal TotaleImporto
        {
            get
            {
                return totaleimporto;
            }
            set
            {
                totaleimporto = value;
                OnPropertyChanged(nameof(TotaleImporto));
            }
        }
        private decimal totaleabbuono;
        public decimal TotaleAbbuono
        {
            get
            {
                return totaleabbuono;
            }
            set
            {
                totaleabbuono = value;
                OnPropertyChanged(nameof(TotaleAbbuono));
            }
        }

        private bool swscadenza;
        public bool swScadenza
        {
            get
            {
                return swscadenza;
            }
            set
            {
                swscadenza=value;
                OnPropertyChanged(nameof(swScadenza));
            }
        }

       
        private bool swcliforincassi;
        public bool swCliforIncassi
        { 
            get
            {
                return swcliforincassi;
            }
            set
            {
                swcliforincassi=value;
                OnPropertyChanged(nameof(swCliforIncassi));
            }

        }





        private decimal importototale;
        public decimal ImportoTotale
        {
            get
            {
                return importototale;
            }
            set
            {
                importototale = value;
                OnPropertyChanged(nameof(ImportoTotale));
            }
        }

        private bool swaccontoscalare;
        public bool swAccontoScalare
        {
            get
            {
                return swaccontoscalare;
            }
            set
            {
                swaccontoscalare = value;
                OnPropertyChanged(nameof(swAccontoScalare));
            }
        }
        private decimal residuoacconto;
        public decimal ResiduoAcconto
        {
            get
            {
                return residuoacconto;

            }
            set
            {
                residuoacconto = value;
                OnPropertyChanged(nameof(ResiduoAcconto));
            }
        }
        private ObservableCollection<Cassaacconti> listaresiduoacconto;
        public ObservableCollection<Cassaacconti> ListaResiduoAcconto
        {
            get
            {
                return listaresiduoacconto;
            }
            set
            {
                listaresiduoacconto = value;
                OnPropertyChanged(nameof(ListaResiduoAcconto));
            }
        }
        private Cassaacconti accontocorrente;
        public Cassaacconti AccontoCorrente
        {
            get
            {
                return accontocorrente;

            }
            set
            {
                accontocorrente = value;
                OnPropertyChanged(nameof(AccontoCorrente));
            }
        }
        private Nullable<decimal> capienzaacconti;
        /// <summary>
        /// Nullable, so null stays distinct from zero and a bound field can show empty rather than
        /// 0. UtilizzoAcconti, AccontoAttribuito and AccontoResiduo follow the same rule.
        /// </summary>
        public Nullable<decimal> CapienzaAcconti
        {
            get
            {
                return capienzaacconti;

            }
            set
            {
                capienzaacconti = value;
                OnPropertyChanged(nameof(CapienzaAcconti));
            }
        }
        private Nullable<decimal> utilizzoacconti;
        public Nullable<decimal> UtilizzoAcconti
        {
            get
            {
                return utilizzoacconti;

            }
            set
            {
                utilizzoacconti = value;
                OnPropertyChanged(nameof(UtilizzoAcconti));
            }
        }
        private ObservableCollection<SospesiNC> listasospesinc;
        public ObservableCollection<SospesiNC> ListaSospesiNC
        {
            get
            {
                return listasospesinc;
            }
            set
            {
                listasospesinc= value;
                OnPropertyChanged(nameof(ListaSospesiNC));
            }
        }
        private SospesiNC sospesonccorrente;
        public SospesiNC SospesoNCCorrente
        {
            get
            {
                return sospesonccorrente;
            }
            set
            {
                sospesonccorrente= value;
                OnPropertyChanged(nameof(SospesoNCCorrente));
            }
        }
        private Destinatari entitacorrente;
        public Destinatari EntitaCorrente
        {
            get
            {
                return entitacorrente;
            }
            set
            {
                entitacorrente = value;
                OnPropertyChanged(nameof(EntitaCorrente));
            }
        }
        private ObservableCollection<Destinatari> listaentita;
        public ObservableCollection<Destinatari> ListaEntita
        {
            get
            {
                return listaentita;
            }
            set
            {
                listaentita = value;
                OnPropertyChanged(nameof(ListaEntita));
            }
        }
        /// <summary>
        /// Filtered view over the entity list. The EntitaProgressivo and EntitaDescrizione setters
        /// dereference it without a check, so it must be assigned before either of them is set.
        /// </summary>
        public ICollectionView ListaEntitaView;

        private int entitaprogressivo;
        public int EntitaProgressivo
        {
            get
            {
                return entitaprogressivo;
            }
            set
            {
                entitaprogressivo = value;
                // The backing field is written before the filter is reassigned, so when the view
                // re-runs ListaEntitaFiltroDati the predicate already sees the new number.
                ListaEntitaView.Filter = ListaEntitaFiltroDati;
                OnPropertyChanged(nameof(EntitaProgressivo));
            }
        }
        private string entitadescrizione;
        public string EntitaDescrizione
        {
            get
            {
                return entitadescrizione;
            }
            set
            {
                entitadescrizione = value;
                // As with EntitaProgressivo, the text is stored first and the filter is reassigned
                // afterwards, so the re-run sees the new description.
                ListaEntitaView.Filter = ListaEntitaFiltroDati;
                OnPropertyChanged(nameof(EntitaDescrizione));
            }
        }
        private ObservableCollection<Cassadettaglio> listadettagliprecedenti;
        public ObservableCollection<Cassadettaglio> ListaDettagliPrecedenti
        {
            get
            {
                return listadettagliprecedenti;
            }
            set
            {
                listadettagliprecedenti = value;
                OnPropertyChanged(nameof(ListaDettagliPrecedenti));
            }
        }
        private bool swescludinomireferenti;
        public bool swEscludiNomiReferenti
        {
            get
            {
                return swescludinomireferenti;
            }
            set
            {
                swescludinomireferenti = value;
                OnPropertyChanged(nameof(swEscludiNomiReferenti));
            }
        }

        private bool swattivazionebavel;
        public bool swAttivazioneBavel
        {
            get
            {
                return swattivazionebavel;
            }
            set
            {
                swattivazionebavel = value;
                OnPropertyChanged(nameof(swAttivazioneBavel));
            }
        }

        private DateTime datainiziofiltro;
        /// <summary>
        /// A range filter value that is only stored and notified. Unlike DataFiltro, setting it
        /// loads nothing and does not move ScrolloData.
        /// </summary>
        public DateTime DataInizioFiltro
        {
            get
            {
                return datainiziofiltro;
            }
            set
            {
                datainiziofiltro = value;
                OnPropertyChanged(nameof(DataInizioFiltro));
            }
        }

        private DateTime datafinefiltro;
        public DateTime DataFineFiltro
        {
            get
            {
                return datafinefiltro;
            }
            set
            {
                datafinefiltro = value;
                OnPropertyChanged(nameof(DataFineFiltro));
            }
        }


        private ObservableCollection<PrenotazioniAcconti> listaprenotazioniacconti;
        public ObservableCollection<PrenotazioniAcconti> ListaPrenotazioniAcconti
        {
            get
            {
                return listaprenotazioniacconti;
            }
            set
            {
                listaprenotazioniacconti = value;
                OnPropertyChanged(nameof(ListaPrenotazioniAcconti));
            }
        }

        private Nullable<decimal> accontoattribuito;
        public Nullable<decimal> AccontoAttribuito
        {
            get
            {
                return accontoattribuito;
            }
            set
            {
                accontoattribuito = value;
                OnPropertyChanged(nameof(AccontoAttribuito));
            }
        }

        private Nullable<decimal> accontoresiduo;
        public Nullable<decimal> AccontoResiduo
        {
            get
            {
                return accontoresiduo;
            }
            set
            {
                accontoresiduo=value;
                OnPropertyChanged(nameof(AccontoResiduo));
            }
        }

        //Fatturazione Elettronica
        public ObservableCollection<Tabelle> ListaSezioniFE { get; set; }

        private ObservableCollection<Tabellafe> listatabellafe;
        public ObservableCollection<Tabellafe> ListaTabellaFe
        {
            get
            {
                return listatabellafe;
            }
            set
            {
                listatabellafe= value;
                OnPropertyChanged(nameof(ListaTabellaFe));
            }
        }

        /// <summary>
        /// Private auto-properties for electronic invoicing, with no notification. They are used
        /// from code and are not bound.
        /// </summary>
        private FatturazioneElettronicaProvider ProviderFE { get; set; }
        private FatturazioneElettronicaVVM VVMFE { get; set; }

        public ObservableCollection<Tabelle> ListaTipoInvio { get; set; }
        /// <summary>
        /// Backs TipoInvio, which notifies on every assignment, while the list it is picked from,
        /// ListaTipoInvio, is a plain auto-property.
        /// </summary>
        private string tipoinvio;
        public string TipoInvio
        {
            get { return tipoinvio; }
            set
            {
                tipoinvio = value; 
                OnPropertyChanged(nameof(TipoInvio));
            }
        }

        private bool swomaggio;
        public bool swOmaggio
        {
            get
            {
                return swomaggio;
            }
            set
            {
                swomaggio=value;
                OnPropertyChanged(nameof(swOmaggio));
            }
        }

        private ObservableCollection<StornoTassaSoggiorno> listatassestorno;
        public ObservableCollection<StornoTassaSoggiorno> ListaTasseStorno
        {
            get
            {
                return listatassestorno;
            }
            set
            {
                listatassestorno=value;
                OnPropertyChanged(nameof(ListaTasseStorno));
            }
        }

        private string tooltipnonpagato;
        public string ToolTipNonPagato
        {
            get
            {
                return tooltipnonpagato;
            }
            set
            {
                tooltipnonpagato= value;
                OnPropertyChanged(nameof(ToolTipNonPagato));
            }
        }

        private string tooltipannullamento;
        public string ToolTipAnnullamento
        {
            get
            {
                return tooltipannullamento;
            }
            set
            {
                tooltipannullamento= value;
                OnPropertyChanged(nameof(ToolTipAnnullamento));
            }
        }

        private datirt datirt;
        /// <summary>
        /// The setter has no equality check and notifies on every assignment, even when the same
        /// instance is written again.
        /// </summary>
        public datirt DatiRT
        {
            get
            {
                return datirt;
            }
            set
            {
                datirt = value;
                OnPropertyChanged(nameof(DatiRT));
            }
        }
        /// <summary>
        /// Private and without notification, so no binding reads these two values. null is a
        /// separate state from any number.
        /// </summary>
        private Nullable<int> annofd;
        private Nullable <int> mesefd;
        /// <summary>
        /// Fully qualified to the LibreriaModelStampe.Model type. It is a plain auto-property, so
        /// assignments raise no notification.
        /// </summary>
        public LibreriaModelStampe.Model.RispostaRT RispostaRT { get; set; }
    }
}
