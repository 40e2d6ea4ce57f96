using Controlli;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using Uniemens.DataAccess;
using Uniemens.Model;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Media.Animation;
using System.Windows.Controls;
using System.Windows;
using Microsoft.Win32;
using Main;
using System.Linq;
using System.Windows.Input;
using GestioneAnagrafica;
using Uniemens.DialogRicerca;
using System;
using System.IO;
using ControlliTelematici.VVModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Media;
using System.Windows.Markup;
using ControlliTelematici;
using CalcoliMensili;
using System.Windows.Documents;
using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Spreadsheet;
using A = DocumentFormat.OpenXml.Drawing;
using DocumentFormat.OpenXml.Packaging;
using DocumentFormat.OpenXml.Wordprocessing;
using System.Windows.Threading;
using LibreriaPaghe;
using GestioneAnagrafica.Model;
using Aziende = Uniemens.Model.Aziende;
using Varie = Libreria.Varie;
using UC = Uniemens;
using Uniemens.VVModel;
using Main.Model;
using System.Linq.Expressions;
using System.Reflection;
using System.Windows.Data;
using System.Data.Common;
using Microsoft.EntityFrameworkCore;
using System.Collections;
using System.Globalization;
using System.Threading;
using System.Xml.Serialization;
using System.Reflection.Emit;
using static Libreria.Varie;
#pragma warning disable 1591
using System.Text.Json;
using Libreria.Model;
using CalcoliMensili.VVModel;
using CalcoliMensili.DataAccess;
using ControlliTelematici.DataAccess;
using System.Runtime.Versioning;
using System.Text.RegularExpressions;
using System.Windows.Controls.Primitives;
using System.Windows.Media.Media3D;
using System.Runtime;
using System.Runtime.Loader;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {
        public PannelloBottoni Pannello { get; set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
     

    private string PannelloAttivo { get; set; }
        /// <summary>
        /// The user controls are kept in last-in, first-out order, so the control on top is the one
        /// most recently pushed.
        /// </summary>
        public System.Collections.Generic.Stack<UserControl> ListaUC;
        UniemensProvider provider = new UniemensProvider();
        
        private string dettagliotempi;
        /// <summary>
        /// Every setter in this class raises PropertyChanged on each assignment, including when the
        /// value is unchanged. The string passed must match the property name exactly, or bindings
        /// will not refresh.
        /// </summary>
        public string DettaglioTempi
        {
            get
            {
                return dettagliotempi;
            }
            set
            {
                dettagliotempi = value;
                OnPropertyChanged("DettaglioTempi");
            }
        }
        private bool stackpanelboolProperty;
        public bool StackPanelBoolProperty
        {
            get
            {
                return stackpanelboolProperty;
            }
            set
            {
                stackpanelboolProperty = value;
                OnPropertyChanged("StackPanelBoolProperty");
            }
        }
       
        private bool swcontrollabile;
        /// <summary>
        /// The notification string keeps the property's lowercase first letter. Renaming the
        /// property requires updating that string too.
        /// </summary>
        public bool swControllabile
        {
            get { return swcontrollabile; }
            set
            {
                swcontrollabile = value;
                OnPropertyChanged("swControllabile");
            }
        }
        private int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }
        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        private double altezzapannello;
        public double AltezzaPannello
        {
            get { return altezzapannello; }
            set
            {
                altezzapannello = value;
                OnPropertyChanged("AltezzaPannello");
            }
        }
        private ObservableCollection<Aziende> laziende;
        public ObservableCollection<Aziende> LAziende
        {
            get
            {
                return laziende;
            }
            set
            {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
        }

        /// <summary>
        /// Setting this property has side effects: it raises the change notification and then
        /// reloads the dependent lists, so bridator order relative to AziendaCorrente matters.
        /// </summary>
        private Aziendeenti aziendeenticorrente;
        public Aziendeenti AziendeEntiCorrente
        {
            get
            {
                return aziendeenticorrente;
            }
            set
            {
                aziendeenticorrente = value;
                OnPropertyChanged("AziendeEntiCorrente");
                // This dereferences AziendaCorrente without a null check, so AziendaCorrente must
                // be set before this property; otherwise it throws NullReferenceException. Every
                // assignment reloads data, even one that repeats the same position. When
                // swUniemensPosAgri is set, the positions are loaded; otherwise the employees are
                // loaded with false as the argument.
                if (AziendaCorrente.swUniemensPosAgri) CaricaUniemenspaposizioni();
                else CaricaUniemensdipendenti(false);
            }
        }
        private Studio studiocorrente;
        public Studio StudioCorrente
        {
            get
            {
                return studiocorrente;
            }
            set
            {
                studiocorrente = value;
                OnPropertyChanged("StudioCorrente");
            }
        }
        private ObservableCollection<Studio> lstudio;
        public ObservableCollection<Studio> LStudio
        {
            get
            {
                return lstudio;
            }
            set
            {
                lstudio = value;
                OnPropertyChanged("LStudio");
            }
        }
        private Aziende aziendacorrente;
        public Aziende AziendaCorrente
        {
            get
            {
                return aziendacorrente;
            }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                // Every change of company reloads the office list, so StudioCorrente and LStudio
                // follow AziendaCorrente. Setting the company to the same object still triggers
                // the reload.
                CaricaStudio();
            }
        }
        private Uniemensazienda uniemensaziendacorrente;
        public Uniemensazienda UniemensAziendaCorrente
        {
            get
            {
                return uniemensaziendacorrente;
            }
            set
            {
                uniemensaziendacorrente = value;
                OnPropertyChanged("UniemensAziendaCorrente");
            }
        }
        private Uniemenscigazienda uniemenscigaziendacorrente;
        public Uniemenscigazienda UniemensCIGAziendaCorrente
        {
            get
            {
                return uniemenscigaziendacorrente;
            }
            set
            {
                uniemenscigaziendacorrente = value;
                OnPropertyChanged("UniemensCIGAziendaCorrente");
            }
        }
        private ObservableCollection<Uniemenscigazienda> luniemenscigazienda;
        public ObservableCollection<Uniemenscigazienda> LUniemensCIGAzienda
        {
            get
            {
                return luniemenscigazienda;
            }
            set
            {
                luniemenscigazienda = value;
                OnPropertyChanged("LUniemensCIGAzienda");
            }
        }
        private ObservableCollection<Tabelle> luniemenscigaziendatipo;
        public ObservableCollection<Tabelle> LUniemensCIGAziendaTipo
        {
            get
            {
                return luniemenscigaziendatipo;
            }
            set
            {
                luniemenscigaziendatipo = value;
                OnPropertyChanged("LUniemensCIGAziendaTipo");
            }
        }

        /// <summary>
        /// The debit/credit panel starts hidden. It shows only when this property is set to another
        /// Visibility value.
        /// </summary>
        private System.Windows.Visibility visibilityucuniemensdebitocredito = System.Windows.Visibility.Collapsed;
        public System.Windows.Visibility VisibilityUCUniemensDebitoCredito
        {
            get { return visibilityucuniemensdebitocredito; }
            set
            {
                visibilityucuniemensdebitocredito = value;
                OnPropertyChanged("VisibilityUCUniemensDebitoCredito");
            }
        }
        /// <summary>
        /// The title starts as an empty string rather than null, so a bound text shows nothing
        /// until a title is assigned.
        /// </summary>
        private string titoloucuniemensdebitocredito = "";
        public string TitoloUCUniemensDebitoCredito
        {
            get { return titoloucuniemensdebitocredito; }
            set
            {
                titoloucuniemensdebitocredito = value;
                OnPropertyChanged("TitoloUCUniemensDebitoCredito");
            }
        }

        private string descrizioneuniemensfiltro;
        public string DescrizioneUniemensFiltro
        {
            get
            {
                return descrizioneuniemensfiltro;
            }
            set
            {
                descrizioneuniemensfiltro = value;
                // Assigning a filter to an ICollectionView makes the view re-evaluate bridator items,
                // so the list updates on each keystroke. LUniemensDipendentiView must already be
                // created before this setter runs, or the assignment throws
                // NullReferenceException.
                LUniemensDipendentiView.Filter = ListaUniemensdipFiltroDati;
                OnPropertyChanged("DescrizioneUniemensFiltro");
            }
        }
        private Uniemensdipendenti uniemensdipendenticorrente;
        public Uniemensdipendenti UniemensDipendentiCorrente
        {
            get
            {
                return uniemensdipendenticorrente;
            }
            set
            {
                uniemensdipendenticorrente = value;
                OnPropertyChanged("UniemensDipendentiCorrente");
            }
        }
        private ObservableCollection<Uniemensdipendenti> ldipendenti;
        public ObservableCollection<Uniemensdipendenti> LDipendenti
        {
            get
            {
                return ldipendenti;
            }
            set
            {
                ldipendenti = value;
                OnPropertyChanged("LDipendenti");
            }
        }
        private ObservableCollection<Uniemensdipendenti> luniemensdipendenti;
        public ObservableCollection<Uniemensdipendenti> LUniemensDipendenti
        {
            get
            {
                return luniemensdipendenti;
            }
            set
            {
                luniemensdipendenti = value;
                OnPropertyChanged("LUniemensDipendenti");
            }
        }
        /// <summary>
        /// This is the start of the week range for the current employee. It is paired with
        /// UniemensDipendentiCorrenteSettimanaFine, and nothing here enforces that the start is not
        /// after the end.
        /// </summary>
        private int uniemensdipendenticorrentesettimanainizio;
        public int UniemensDipendentiCorrenteSettimanaInizio
        {
            get { return uniemensdipendenticorrentesettimanainizio; }
            set
            {
                uniemensdipendenticorrentesettimanainizio = value;
                OnPropertyChanged("UniemensDipendentiCorrenteSettimanaInizio");
            }
        }
        private int uniemensdipendenticorrentesettimanafine;
        public int UniemensDipendentiCorrenteSettimanaFine
        {
            get { return uniemensdipendenticorrentesettimanafine; }
            set
            {
                uniemensdipendenticorrentesettimanafine = value;
                OnPropertyChanged("UniemensDipendentiCorrenteSettimanaFine");
            }
        }
        /// <summary>
        /// This is a plain field, not a notifying property. Replacing the view object does not
        /// refresh bindings, and the filter setters above assume the view has already been
        /// assigned.
        /// </summary>
        public ICollectionView LUniemensDipendentiView;
        private ObservableCollection<Codicidm> lcodicidm;
        public ObservableCollection<Codicidm> LCodiciDM
        {
            get
            {
                return lcodicidm;
            }
            set
            {
                lcodicidm = value;
                OnPropertyChanged("LCodiciDM");
            }
        }
        private ObservableCollection<Codicidm> lcodicidmpertipo;
        public ObservableCollection<Codicidm> LCodiciDMPerTipo
        {
            get
            {
                return lcodicidmpertipo;
            }
            set
            {
                lcodicidmpertipo = value;
                OnPropertyChanged("LCodiciDMPerTipo");
            }
        }
        /// <summary>
        /// The debit/credit type is held as a short, so values outside the short range cannot be
        /// stored here.
        /// </summary>
        private short uniemensdebitocreditotipo;
        public short UniemensDebitoCreditoTipo
        {
            get
            {
                return uniemensdebitocreditotipo;
            }
            set
            {
                uniemensdebitocreditotipo = value;
                OnPropertyChanged("UniemensDebitoCreditoTipo");
            }
        }
        private Uniemenstag uniemensdebitocreditocorrente;
        public Uniemenstag UniemensDebitoCreditoCorrente
        {
            get
            {
                return uniemensdebitocreditocorrente;
            }
            set
            {
                uniemensdebitocreditocorrente = value;
                OnPropertyChanged("UniemensDebitoCreditoCorrente");
            }
        }
        private ObservableCollection<Uniemenstag> luniemensdebitocredito;
        public ObservableCollection<Uniemenstag> LUniemensDebitoCredito
        {
            get
            {
                return luniemensdebitocredito;
            }
            set
            {
                luniemensdebitocredito = value;
                OnPropertyChanged("LUniemensDebitoCredito");
            }
        }
        private uniemensdebitocreditogestiontipo uniemensdebitocreditogestione;
        public uniemensdebitocreditogestiontipo UniemensDebitoCreditoGestione
        {
            get
            {
                return uniemensdebitocreditogestione;
            }
            set
            {
                uniemensdebitocreditogestione = value;
                OnPropertyChanged("UniemensDebitoCreditoGestione");
            }
        }
        private ObservableCollection<Uniemenssettimane> luniemenssettimane;
        public ObservableCollection<Uniemenssettimane> LUniemenssettimane
        {
            get
            {
                return luniemenssettimane;
            }
            set
            {
                luniemenssettimane = value;
                OnPropertyChanged("LUniemenssettimane");
            }
        }
        /// <summary>
        /// There are six weekly event lists, numbered 1 to 6, plus a separate list for the
        /// credit-difference events. Code that handles a week must pick the matching numbered list.
        /// </summary>
        private ObservableCollection<string> leventisettimana1;
        public ObservableCollection<string> LEventiSettimana1
        {
            get
            {
                return leventisettimana1;
            }
            set
            {
                leventisettimana1 = value;
                OnPropertyChanged("LEventiSettimana1");
            }
        }
        private ObservableCollection<string> leventisettimana2;
        public ObservableCollection<string> LEventiSettimana2
        {
            get
            {
                return leventisettimana2;
            }
            set
            {
                leventisettimana2 = value;
                OnPropertyChanged("LEventiSettimana2");
            }
        }
        private ObservableCollection<string> leventisettimana3;
        public ObservableCollection<string> LEventiSettimana3
        {
            get
            {
                return leventisettimana3;
            }
            set
            {
                leventisettimana3 = value;
                OnPropertyChanged("LEventiSettimana3");
            }
        }
        private ObservableCollection<string> leventisettimana4;
        public ObservableCollection<string> LEventiSettimana4
        {
            get
            {
                return leventisettimana4;
            }
            set
            {
                leventisettimana4 = value;
                OnPropertyChanged("LEventiSettimana4");
            }
        }
        private ObservableCollection<string> leventisettimana5;
        public ObservableCollection<string> LEventiSettimana5
        {
            get
            {
                return leventisettimana5;
            }
            set
            {
                leventisettimana5 = value;
                OnPropertyChanged("LEventiSettimana5");
            }
        }
        private ObservableCollection<string> leventisettimana6;
        public ObservableCollection<string> LEventiSettimana6
        {
            get
            {
                return leventisettimana6;
            }
            set
            {
                leventisettimana6 = value;
                OnPropertyChanged("LEventiSettimana6");
            }
        }
        private ObservableCollection<string> leventisettimanadiffaccredito;
        public ObservableCollection<string> LEventiSettimanaDiffAccredito
        {
            get
            {
                return leventisettimanadiffaccredito;
            }
            set
            {
                leventisettimanadiffaccredito = value;
                OnPropertyChanged("LEventiSettimanaDiffAccredito");
            }
        }
        private ObservableCollection<Uniemensgiorno> luniemensgiorno;
        public ObservableCollection<Uniemensgiorno> LUniemensGiorno
        {
            get
            {
                return luniemensgiorno;
            }
            set
            {
                luniemensgiorno = value;
                OnPropertyChanged("LUniemensGiorno");
            }
        }
        private Uniemensgiorno uniemensdipendentegiornocorrente;
        public Uniemensgiorno UniemensDipendenteGiornoCorrente
        {
            get
            {
                return uniemensdipendentegiornocorrente;
            }
            set
            {
                uniemensdipendentegiornocorrente = value;
                OnPropertyChanged("UniemensDipendenteGiornoCorrente");
            }
        }
        private Uniemensgiornodettaglio uniemensdipendentegiornodettagliocorrente;
        public Uniemensgiornodettaglio UniemensDipendenteGiornoDettaglioCorrente
        {
            get
            {
                return uniemensdipendentegiornodettagliocorrente;
            }
            set
            {
                uniemensdipendentegiornodettagliocorrente = value;
                OnPropertyChanged("UniemensDipendenteGiornoDettaglioCorrente");
            }
        }

        private string uniemenscigannomese;
        public string UniemensCIGAnnomese
        {
            get
            {
                return uniemenscigannomese;
            }
            set
            {
                uniemenscigannomese = value;
                OnPropertyChanged("UniemensCIGAnnomese");
            }
        }

        private Uniemenscig uniemenscigcorrente;
        public Uniemenscig UniemensCIGCorrente
        {
            get
            {
                return uniemenscigcorrente;
            }
            set
            {
                uniemenscigcorrente = value;
                OnPropertyChanged("UniemensCIGCorrente");
            }
        }
        private ObservableCollection<Uniemenscig> luniemenscig;
        public ObservableCollection<Uniemenscig> LUniemensCIG
        {
            get
            {
                return luniemenscig;
            }
            set
            {
                luniemenscig = value;
                OnPropertyChanged("LUniemensCIG");
            }
        }
        /// <summary>
        /// Week numbers are held as bytes, limited to 0–255.
        /// </summary>
        private ObservableCollection<byte> luniemenscigsettimane;
        public ObservableCollection<byte> LUniemensCIGSettimane
        {
            get
            {
                return luniemenscigsettimane;
            }
            set
            {
                luniemenscigsettimane = value;
                OnPropertyChanged("LUniemensCIGSettimane");
            }
        }
        private ObservableCollection<string> luniemenscigeventi;
        public ObservableCollection<string> LUniemensCIGEventi
        {
            get
            {
                return luniemenscigeventi;
            }
            set
            {
                luniemenscigeventi = value;
                OnPropertyChanged("LUniemensCIGEventi");
            }
        }
        private ObservableCollection<string> luniemenscigtipo;
        public ObservableCollection<string> LUniemensCIGTipo
        {
            get
            {
                return luniemenscigtipo;
            }
            set
            {
                luniemenscigtipo = value;
                OnPropertyChanged("LUniemensCIGTipo");
            }
        }
        private ObservableCollection<string> luniemenscigannomese;
        public ObservableCollection<string> LUniemensCIGAnnomese
        {
            get
            {
                return luniemenscigannomese;
            }
            set
            {
                luniemenscigannomese = value;
                OnPropertyChanged("LUniemensCIGAnnomese");
            }
        }
        private ObservableCollection<Uniemenscig> luniemenscigdiffaccredito;
        public ObservableCollection<Uniemenscig> LUniemensCIGDiffAccredito
        {
            get
            {
                return luniemenscigdiffaccredito;
            }
            set
            {
                luniemenscigdiffaccredito = value;
                OnPropertyChanged("LUniemensCIGDiffAccredito");
            }
        }

        private Uniemensvariazioni uniemensvariazionicorrente;
        public Uniemensvariazioni UniemensVariazioniCorrente
        {
            get
            {
                return uniemensvariazionicorrente;
            }
            set
            {
                uniemensvariazionicorrente = value;
                OnPropertyChanged("UniemensVariazioniCorrente");
            }
        }
        private ObservableCollection<Uniemensvariazioni> luniemensvariazioni;
        public ObservableCollection<Uniemensvariazioni> LUniemensVariazioni
        {
            get
            {
                return luniemensvariazioni;
            }
            set
            {
                luniemensvariazioni = value;
                OnPropertyChanged("LUniemensVariazioni");
            }
        }
        private ObservableCollection<Tabelle> luniemensvariazionicausali;
        public ObservableCollection<Tabelle> LUniemensVariazioniCausali
        {
            get
            {
                return luniemensvariazionicausali;
            }
            set
            {
                luniemensvariazionicausali = value;
                OnPropertyChanged("LUniemensVariazioniCausali");
            }
        }
        private ObservableCollection<Uniemensmeseprec> luniemensmeseprecedente;
        public ObservableCollection<Uniemensmeseprec> LUniemensMesePrecedente
        {
            get
            {
                return luniemensmeseprecedente;
            }
            set
            {
                luniemensmeseprecedente = value;
                OnPropertyChanged("LUniemensMesePrecedente");
            }
        }
        private Uniemensmeseprec uniemensmesepreccorrente;
        public Uniemensmeseprec UniemensMesePrecCorrente
        {
            get
            {
                return uniemensmesepreccorrente;
            }
            set
            {
                uniemensmesepreccorrente = value;
                OnPropertyChanged("UniemensMesePrecCorrente");
            }
        }
        private ObservableCollection<Uniemenssettimane> luniemenssettimanemp;
        public ObservableCollection<Uniemenssettimane> LUniemenssettimaneMP
        {
            get
            {
                return luniemenssettimanemp;
            }
            set
            {
                luniemenssettimanemp = value;
                OnPropertyChanged("LUniemenssettimaneMP");
            }
        }
        /// <summary>
        /// This is the previous-month counterpart of LEventiSettimana1 to 6. The MP lists must be
        /// kept separate from the current-month ones.
        /// </summary>
        private ObservableCollection<string> leventisettimanamp1;
        public ObservableCollection<string> LEventiSettimanaMP1
        {
            get
            {
                return leventisettimanamp1;
            }
            set
            {
                leventisettimanamp1 = value;
                OnPropertyChanged("LEventiSettimanaMP1");
            }
        }
        private ObservableCollection<string> leventisettimanamp2;
        public ObservableCollection<string> LEventiSettimanaMP2
        {
            get
            {
                return leventisettimanamp2;
            }
            set
            {
                leventisettimanamp2 = value;
                OnPropertyChanged("LEventiSettimanaMP2");
            }
        }
        private ObservableCollection<string> leventisettimanamp3;
        public ObservableCollection<string> LEventiSettimanaMP3
        {
            get
            {
                return leventisettimanamp3;
            }
            set
            {
                leventisettimanamp3 = value;
                OnPropertyChanged("LEventiSettimanaMP3");
            }
        }
        private ObservableCollection<string> leventisettimanamp4;
        public ObservableCollection<string> LEventiSettimanaMP4
        {
            get
            {
                return leventisettimanamp4;
            }
            set
            {
                leventisettimanamp4 = value;
                OnPropertyChanged("LEventiSettimanaMP4");
            }
        }
        private ObservableCollection<string> leventisettimanamp5;
        public ObservableCollection<string> LEventiSettimanaMP5
        {
            get
            {
                return leventisettimanamp5;
            }
            set
            {
                leventisettimanamp5 = value;
                OnPropertyChanged("LEventiSettimanaMP5");
            }
        }
        private ObservableCollection<string> leventisettimanamp6;
        public ObservableCollection<string> LEventiSettimanaMP6
        {
            get
            {
                return leventisettimanamp6;
            }
            set
            {
                leventisettimanamp6 = value;
                OnPropertyChanged("LEventiSettimanaMP6");
            }
        }
        private ObservableCollection<string> leventisettimanadiffaccreditomp;
        public ObservableCollection<string> LEventiSettimanaDiffAccreditoMP
        {
            get
            {
                return leventisettimanadiffaccreditomp;
            }
            set
            {
                leventisettimanadiffaccreditomp = value;
                OnPropertyChanged("LEventiSettimanaDiffAccreditoMP");
            }
        }

        private string uniemensautcigcausale;
        public string UniemensAutCIGCausale
        {
            get
            {
                return uniemensautcigcausale;
            }
            set
            {
                uniemensautcigcausale = value;
                OnPropertyChanged("UniemensAutCIGCausale");
            }
        }
        private Uniemensautorizcig uniemensautorizcigcorrente;
        public Uniemensautorizcig UniemensAutorizCIGCorrente
        {
            get
            {
                return uniemensautorizcigcorrente;
            }
            set
            {
                uniemensautorizcigcorrente = value;
                OnPropertyChanged("UniemensAutorizCIGCorrente");
            }
        }
        private ObservableCollection<Uniemensautorizcig> luniemensautorizcig;
        public ObservableCollection<Uniemensautorizcig> LUniemensAutorizCIG
        {
            get
            {
                return luniemensautorizcig;
            }
            set
            {
                luniemensautorizcig = value;
                OnPropertyChanged("LUniemensAutorizCIG");
            }
        }
        private string descrizionecollaboratorifiltro;
        public string DescrizioneCollaboratoriFiltro
        {
            get
            {
                return descrizionecollaboratorifiltro;
            }
            set
            {
                descrizionecollaboratorifiltro = value;
                // Same rule as the employee filter: LUniemensCollaboratoriView must exist before
                // the filter text is set, and each assignment re-applies
                // ListaUniemensCollaboratoriFiltroDati to the whole view.
                LUniemensCollaboratoriView.Filter = ListaUniemensCollaboratoriFiltroDati;
                OnPropertyChanged("DescrizioneCollaboratoriFiltro");
            }
        }
        private Uniemenscollaboratori uniemenscollaboratoricorrente;
        public Uniemenscollaboratori UniemensCollaboratoriCorrente
        {
            get
            {
                return uniemenscollaboratoricorrente;
            }
            set
            {
                uniemenscollaboratoricorrente = value;
                OnPropertyChanged("UniemensCollaboratoriCorrente");
            }
        }
        private ObservableCollection<Uniemenscollaboratori> luniemenscollaboratori;
        public ObservableCollection<Uniemenscollaboratori> LUniemensCollaboratori
        {
            get
            {
                return luniemenscollaboratori;
            }
            set
            {
                luniemenscollaboratori = value;
                OnPropertyChanged("LUniemensCollaboratori");
            }
        }
        /// <summary>
        /// This is a plain field like LUniemensDipendentiView. DescrizioneCollaboratoriFiltro
        /// depends on it being non-null.
        /// </summary>
        public ICollectionView LUniemensCollaboratoriView;

        private Uniemensgenerazione uniemensgenerazionecorrente;
        public Uniemensgenerazione UniemensGenerazioneCorrente
        {
            get
            {
                return uniemensgenerazionecorrente;
            }
            set
            {
                uniemensgenerazionecorrente = value;
                OnPropertyChanged("UniemensGenerazioneCorrente");
            }
        }
        private ObservableCollection<UniemensgenerazioneTAG> luniemensgenerazionetag;
        public ObservableCollection<UniemensgenerazioneTAG> LUniemensgenerazioneTAG
        {
            get
            {
                return luniemensgenerazionetag;
            }
            set
            {
                luniemensgenerazionetag = value;
                OnPropertyChanged("LUniemensgenerazioneTAG");
            }
        }
        private string aziendacalcolata;
        public string AziendaCalcolata
        {
            get
            {
                return aziendacalcolata;
            }
            set
            {
                aziendacalcolata = value;
                OnPropertyChanged("AziendaCalcolata");
            }
        }
        private ObservableCollection<UniemensErrori> listauniemenserrori;
        public ObservableCollection<UniemensErrori> ListaUniemensErrori
        {
            get
            {
                return listauniemenserrori;
            }
            set
            {
                listauniemenserrori = value;
                OnPropertyChanged("ListaUniemensErrori");
            }
        }

        

        

        //===========================================================================
        //============================ UNIEMENS INVIO ===============================

        private UniemensAziendeFile uniemensaziendefilecorrente;
        public UniemensAziendeFile UniemensAziendeFileCorrente
        {
            get
            {
                return uniemensaziendefilecorrente;
            }
            set
            {
                uniemensaziendefilecorrente = value;
                OnPropertyChanged("UniemensAziendeFileCorrente");
            }
        }
        private ObservableCollection<UniemensAziendeFile> listauniemensaziendefile;
        public ObservableCollection<UniemensAziendeFile> ListaUniemensAziendeFile
        {
            get
            {
                return listauniemensaziendefile;
            }
            set
            {
                listauniemensaziendefile = value;
                OnPropertyChanged("ListaUniemensAziendeFile");
            }
        }

        
        
        //====================================================================
        //===================== UNIEMENS ENPALS ==============================

        private ObservableCollection<Uniemensenpals> luniemensenpals;
        public ObservableCollection<Uniemensenpals> LUniemensEnpals
        {
            get
            {
                return luniemensenpals;
            }
            set
            {
                luniemensenpals = value;
                OnPropertyChanged("LUniemensEnpals");
            }
        }
        private Uniemensenpals uniemensenpalscorrente;
        public Uniemensenpals UniemensEnpalsCorrente
        {
            get
            {
                return uniemensenpalscorrente;
            }
            set
            {
                uniemensenpalscorrente = value;
                OnPropertyChanged("UniemensEnpalsCorrente");
            }
        }
        /// <summary>
        /// This holds the entertainment-sector position separately from AziendeEntiCorrente.
        /// Assigning it does not trigger any reload.
        /// </summary>
        private Aziendeenti posizioneenpalscorrente;
        public Aziendeenti PosizioneEnpalsCorrente
        {
            get
            {
                return posizioneenpalscorrente;
            }
            set
            {
                posizioneenpalscorrente = value;
                OnPropertyChanged("PosizioneEnpalsCorrente");
            }
        }
        private Uniemensenpals testataenpalscorrente;
        public Uniemensenpals TestataEnpalsCorrente
        {
            get
            {
                return testataenpalscorrente;
            }
            set
            {
                testataenpalscorrente = value;
                OnPropertyChanged("TestataEnpalsCorrente");
            }
        }

        private ObservableCollection<Uniemensenpalsdettaglio> dettaglienpals;
        public ObservableCollection<Uniemensenpalsdettaglio> DettagliEnpals
        {
            get
            {
                return dettaglienpals;
            }
            set
            {
                dettaglienpals = value;
                OnPropertyChanged("DettagliEnpals");
            }
        }
        private Uniemensenpalsdettaglio dettaglioenpalscorrente;
        public Uniemensenpalsdettaglio DettaglioEnpalsCorrente
        {
            get
            {
                return dettaglioenpalscorrente;
            }
            set
            {
                dettaglioenpalscorrente = value;
                OnPropertyChanged("DettaglioEnpalsCorrente");
            }
        }
        public DelegateCommand AggiornaUniemensEnpalsCommand { get; private set; }
        public DelegateCommand CancellaUniemensEnpalsCommand { get; private set; }


        //====================================================================
        //===================== UNIEMENS CORREZIONE ===========================
        private UniemensCorrezione uniemenscorrezionecorrente;
        public UniemensCorrezione UniemensCorrezioneCorrente
        {
            get
            {
                return uniemenscorrezionecorrente;
            }
            set
            {
                uniemenscorrezionecorrente = value;
                OnPropertyChanged("UniemensCorrezioneCorrente");
            }
        }
        
        /// <summary>
        /// Raised when generation of a file completes. Handlers attached here are the only way
        /// callers learn of the completion from this class.
        /// </summary>
        public event FineCreazioneFile FineCreazioneFileEvent;
        
        string resoconto;
        public string Resoconto
        {
            get
            {
                return resoconto;
            }
            set
            {
                resoconto = value;
                OnPropertyChanged("Resoconto");
            }
        }

        /// <summary>
        /// This starts as an empty collection rather than null, so bindings and callers can
        /// enumerate it before any table is loaded.
        /// </summary>
        private ObservableCollection<Tabelle> listatipivariazioni = new();
        public ObservableCollection<Tabelle> ListaTipiVariazioni
        {
            get
            {
                return listatipivariazioni;
            }
            set
            {
                listatipivariazioni = value;
                OnPropertyChanged("ListaTipiVariazioni");
            }
        }
        /// <summary>
        /// This starts as an empty collection for the same reason as ListaTipiVariazioni.
        /// </summary>
        private ObservableCollection<Tabelle> listaenteredattore = new();
        public ObservableCollection<Tabelle> ListaEnteRedattore
        {
            get
            {
                return listaenteredattore;
            }
            set
            {
                listaenteredattore = value;
                OnPropertyChanged("ListaEnteRedattore");
            }
        }

        

        //====================================================================
        //===================== UNIEMENS DIPENDENTI CORREZIONE ===============

        private ObservableCollection<Uniemensdipendenti> listadipendenticorrezioni;
        private Uniemensdipendenti dipendentecorrezionicorrente;
        private Uniemenssindacati uniemenssindacatocorrente;
        private ObservableCollection<Uniemenssindacati> luniemenssindacati;


        private Uniemenspaposizione uniemenspaposizionecorrente;
        private ObservableCollection<Uniemenspaposizione> luniemenspaposizioni;

        private ObservableCollection<Codicidm> lcodiciinfoaggcausalicontrib;
        private Uniemensinfoagg uniemensinfoaggcorrente;
        private ObservableCollection<Uniemensinfoagg> luniemensinfoagg;

        #region Properties
        /// <summary>
        /// Employees shown in the corrections section, with the selected one in
        /// DipendenteCorrezioniCorrente.
        /// </summary>
        public ObservableCollection<Uniemensdipendenti> ListaDipendentiCorrezioni
        {
            get { return listadipendenticorrezioni; }
            set
            {
                listadipendenticorrezioni = value;
                OnPropertyChanged("ListaDipendentiCorrezioni");
            }
        }
        public Uniemensdipendenti DipendenteCorrezioniCorrente
        {
            get { return dipendentecorrezionicorrente; }
            set
            {
                dipendentecorrezionicorrente = value;
                OnPropertyChanged("DipendenteCorrezioniCorrente");
            }
        }
        public Uniemenssindacati UniemensSindacatoCorrente
        {
            get { return uniemenssindacatocorrente; }
            set
            {
                uniemenssindacatocorrente = value;
                OnPropertyChanged("UniemensSindacatoCorrente");
            }
        }
        public ObservableCollection<Uniemenssindacati> LUniemensSindacati
        {
            get { return luniemenssindacati; }
            set
            {
                luniemenssindacati = value;
                OnPropertyChanged("LUniemensSindacati");
            }
        }
        /// <summary>
        /// The selected entry of LUniemensPaPosizioni.
        /// </summary>
        public Uniemenspaposizione UniemensPaPosizioneCorrente
        {
            get { return uniemenspaposizionecorrente; }
            set
            {
                uniemenspaposizionecorrente = value;
                OnPropertyChanged("UniemensPaPosizioneCorrente");
            }
        }
        public ObservableCollection<Uniemenspaposizione> LUniemensPaPosizioni
        {
            get { return luniemenspaposizioni; }
            set
            {
                luniemenspaposizioni = value;
                OnPropertyChanged("LUniemensPaPosizioni");
            }
        }
        /// <summary>
        /// DM codes offered for the additional contribution information records.
        /// </summary>
        public ObservableCollection<Codicidm> LCodiciInfoAggCausaliContrib
        {
            get { return lcodiciinfoaggcausalicontrib; }
            set
            {
                lcodiciinfoaggcausalicontrib = value;
                OnPropertyChanged("LCodiciInfoAggCausaliContrib");
            }
        }
        public Uniemensinfoagg UniemensInfoAggCorrente
        {
            get { return uniemensinfoaggcorrente; }
            set
            {
                uniemensinfoaggcorrente = value;
                OnPropertyChanged("UniemensInfoAggCorrente");
            }
        }
        public ObservableCollection<Uniemensinfoagg> LUniemensInfoAgg
        {
            get { return luniemensinfoagg; }
            set
            {
                luniemensinfoagg = value;
                OnPropertyChanged("LUniemensInfoAgg");
            }
        }
        public DelegateCommand RicercaStudioUniemensCommand { get; private set; }
        public DelegateCommand CreaFileUniemensCommand { get; private set; }
        public DelegateCommand GeneraFileUniemensCommand { get; private set; }
        public DelegateCommand DipendentiUniemensCommand { get; private set; }
        public DelegateCommand DipendentiUniemens41Command { get; private set; }
        public DelegateCommand CollaboratoriUniemensCommand { get; private set; }
        public DelegateCommand EnpalsUniemensCommand { get; private set; }
        public DelegateCommand CreaFileUniemensPosAgriCommand { get; private set; }
        public DelegateCommand AgricoliUniemensCommand { get; private set; }
        public DelegateCommand CorrezioniUniemensCommand { get; private set; }
        public DelegateCommand OperazioniStraordinarieUniemensCommand { get; private set; }
        public DelegateCommand EseguiOperazioniStraordinarieUniemensCommand { get; private set; }
        public DelegateCommand CancellaUniemensCorrezioniCommand { get; private set; }
        /// <summary>
        /// Settable so the view can replace the command; in the constructor it is built with a
        /// parameter and is always enabled.
        /// </summary>
        public ICommand GestioneButtonUniemensAziendaCommand { get; set; }
        public DelegateCommand CIGUniemensAziendaCommand { get; private set; }
        public DelegateCommand VediUniemensAziendaCommand { get; private set; }
        public DelegateCommand StampaDMAziendaCommand { get; private set; }
        public DelegateCommand AggiornaUniemensAziendaCommand { get; private set; }
        public DelegateCommand CancellaUniemensAziendaCommand { get; private set; }
        public DelegateCommand GestioneSindacatiUniemensAziendaCommand { get; private set; }
        public DelegateCommand NuovoUniemensAziendaCIGCommand { get; private set; }
        public DelegateCommand AggiornaUniemensAziendaCIGCommand { get; private set; }
        public DelegateCommand CancellaUniemensAziendaCIGCommand { get; private set; }
        public DelegateCommand NuovoUniemensdipCommand { get; private set; }
        public DelegateCommand DenunciaAziendaleUniemensdipCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipCommand { get; private set; }
        public ICommand DebitoCreditoUniemensdipCommand { get; set; }
        public DelegateCommand NuovoUniemensdipDebitoCreditoCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipDebitoCreditoCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipDebitoCreditoCommand { get; private set; }
        public DelegateCommand AggSettimUniemensdipSettimaneCommand { get; private set; }
        public DelegateCommand CancSettimUniemensdipSettimaneCommand { get; private set; }
        public DelegateCommand AggEventiUniemensdipSettimaneCommand { get; private set; }
        public DelegateCommand CancEventiUniemensdipSettimaneCommand { get; private set; }
        public ICommand ModificaEventiUniemensdipSettimaneCommand { get; set; }
        public DelegateCommand NuovoUniemensDipGiornoCommand { get; private set; }
        public DelegateCommand AggiornaUniemensDipGiornoCommand { get; private set; }
        public DelegateCommand CancellaUniemensDipGiornoCommand { get; private set; }
        public DelegateCommand NuovoUniemensDipGiornoDettaglioCommand { get; private set; }
        public DelegateCommand AggiornaUniemensDipGiornoDettaglioCommand { get; private set; }
        public DelegateCommand CancellaUniemensDipGiornoDettaglioCommand { get; private set; }
        public DelegateCommand NuovoUniemensdipCIGCommand { get; private set; }
        public DelegateCommand NuovasettimUniemensdipCIGCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipCIGCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipCIGCommand { get; private set; }
        public DelegateCommand NuovoUniemensdipVariazioniCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipVariazioniCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipVariazioniCommand { get; private set; }
        public DelegateCommand NuovoUniemensMesePrecCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipMesePrecCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipMesePrecCommand { get; private set; }
        public DelegateCommand AggSettUniemensdipMesePrecCommand { get; private set; }
        public DelegateCommand CancSettUniemensdipMesePrecCommand { get; private set; }
        public DelegateCommand AggEventiUniemensdipMesePrecCommand { get; private set; }
        public DelegateCommand CancEventiUniemensdipMesePrecCommand { get; private set; }
        public ICommand ModificaEventiUniemensdipMesePrecCommand { get; set; }
        public DelegateCommand NuovoUniemensdipAutorizCIGCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipAutorizCIGCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipAutorizCIGCommand { get; private set; }
        public ICommand AutorizCIGUniemensdipCommand { get; set; }
        public DelegateCommand NuovoUniemensCollaboratoriCommand { get; private set; }
        public DelegateCommand AggiornaUniemensCollaboratoriCommand { get; private set; }
        public DelegateCommand CancellaUniemensCollaboratoriCommand { get; private set; }
        public DelegateCommand DipendentiUniemensCorrezioniCommand { get; private set; }
        public DelegateCommand AggiungiMeseUniemensCorrezioniCommand { get; private set; }
        public DelegateCommand InvioUniemensCorrezioniCommand { get; private set; }
        public DelegateCommand EliminaUniemensCorrezioniCommand { get; private set; }
        public DelegateCommand NuovoUniemensSindacatoCommand { get; private set; }
        public DelegateCommand AggiornaUniemensSindacatoCommand { get; private set; }
        public DelegateCommand CancellaUniemensSindacatoCommand { get; private set; }
        public DelegateCommand GeneraFileUniemensPosAgriCommand { get; private set; }
        public DelegateCommand InfoAggCausaliContribUniemensdipCommand { get; private set; }
        public DelegateCommand NuovoUniemensdipInfoAggCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipInfoAggCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipInfoAggCommand { get; private set; }
     
        #endregion
        #region Constructor
        public UniemensVVM(UniemensProvider provider)
        {
            this.provider = provider;
            LStudio = provider.GetStudio();
            LAziende = this.provider.GetAziende();
            int meseapertura = 0;
            int annoapertura = 0;
            // Reads the open month and year from the global settings into the two locals, which
            // must start at 0 because they are passed by ref; the final true argument is passed
            // through as given.
            InfoGlobali.MeseAnnoCorrente(out meseapertura, out annoapertura, true);
            MeseCorrente = meseapertura;
            AnnoCorrente = annoapertura;
     
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);

            // The DM code list is loaded only when it has not been set yet, so a value already
            // present on the instance is kept and not read again from the provider.
            if (LCodiciDM == null) LCodiciDM = provider.GetCodiciDM();
           
            RicercaStudioUniemensCommand = new DelegateCommand(o => RicercaStudio(),
                o => true);
            // File creation is the only generation step guarded by CanCreaFileUniemens;
            // GeneraFileUniemensCommand below is always enabled.
            CreaFileUniemensCommand = new DelegateCommand(o => CreaFileUniemens(),
                o => CanCreaFileUniemens());
            GeneraFileUniemensCommand = new DelegateCommand(o => GeneraUniemens(),
                o => true);
            DipendentiUniemensCommand = new DelegateCommand(o => DipendentiUniemens(),
                o => true);
            DipendentiUniemens41Command = new DelegateCommand(o => DipendentiUniemens41(),
                o => true);
            CollaboratoriUniemensCommand = new DelegateCommand(o => CollaboratoriUniemens(),
                o => true);
            EnpalsUniemensCommand = new DelegateCommand(o => EnpalsUniemens(),
                o => true);
            // The agricultural file command shares the same enable check as the ordinary file
            // command, so both become available under the same condition.
            CreaFileUniemensPosAgriCommand = new DelegateCommand(o => CreaFileUniemensPosAgri(),
                o => CanCreaFileUniemens());
            AgricoliUniemensCommand = new DelegateCommand(o => AgricoliUniemens(),
                o => true);
            CorrezioniUniemensCommand = new DelegateCommand(o => CorrezioniUniemens(),
                o => true);
            OperazioniStraordinarieUniemensCommand =
                new DelegateCommand(o => OperazioniStraordinarieUniemens(), o => true);
            // The shared button command is bound to the same DebitoCreditoUniemensdip handler as
            // DebitoCreditoUniemensdipCommand but is always enabled, whereas the other one depends
            // on CanDebitoCreditoUniemensdip.
            GestioneButtonUniemensAziendaCommand = new CommandConParametri(this.DebitoCreditoUniemensdip, o => true);
            CIGUniemensAziendaCommand = new DelegateCommand(o => CIGUniemensAzienda(),
                o => true);
            StampaDMAziendaCommand = new DelegateCommand(o => StampaDMUniemensAzienda(),
                o => true);
            AggiornaUniemensAziendaCommand = new DelegateCommand(o => AggiornaUniemensAzienda(),
                o => true);
            CancellaUniemensAziendaCommand = new DelegateCommand(o => CancellaUniemensAzienda(),
                o => true);
            GestioneSindacatiUniemensAziendaCommand = new DelegateCommand(o => GestioneSindacatiUniemensAzienda(),
                o => true);

            // swControllabile ends up true whatever the debug mode is, since the debug check only
            // assigns the same value again.
            swControllabile = true;
            if (InfoGlobali.ModalitaDebug) swControllabile = true;
            NuovoUniemensAziendaCIGCommand = new DelegateCommand(o => NuovoUniemensAziendaCIG(),
                o => true);
            AggiornaUniemensAziendaCIGCommand = new DelegateCommand(o => AggiornaUniemensAziendaCIG(),
                o => CanAggiornaUniemensAziendaCIG());
            CancellaUniemensAziendaCIGCommand = new DelegateCommand(o => CancellaUniemensAziendaCIG(),
                o => true);
            NuovoUniemensdipCommand = new DelegateCommand(o => NuovoUniemensdip(),
                o => CanNuovoUniemensdip());
            DenunciaAziendaleUniemensdipCommand = new DelegateCommand(o => DenunciaAziendaleUniemensdip(),
                o => true);
            AggiornaUniemensdipCommand = new DelegateCommand(o => AggiornaUniemensdip(),
                o => CanAggiornaUniemensdip());
            CancellaUniemensdipCommand = new DelegateCommand(o => CancellaUniemensdip(),
                o => CanCancellaUniemensdip());
            DebitoCreditoUniemensdipCommand = new CommandConParametri(this.DebitoCreditoUniemensdip, o => CanDebitoCreditoUniemensdip());
            NuovoUniemensdipDebitoCreditoCommand = new DelegateCommand(o => NuovoUniemensdipDebitoCredito(),
                o => true);
            AggiornaUniemensdipDebitoCreditoCommand = new DelegateCommand(o => AggiornaUniemensdipDebitoCredito(),
                o => CanAggiornaUniemensdipDebitoCredito());
            CancellaUniemensdipDebitoCreditoCommand = new DelegateCommand(o => CancellaUniemensdipDebitoCredito(),
                o => CanCancellaUniemensdipDebitoCredito());
            AggSettimUniemensdipSettimaneCommand = new DelegateCommand(o => AggSettimUniemensdip(),
                o => true);
            CancSettimUniemensdipSettimaneCommand = new DelegateCommand(o => CancSettimUniemensdip(),
                o => true);
            AggEventiUniemensdipSettimaneCommand = new DelegateCommand(o => AggEventiUniemensdip(),
                o => true);
            CancEventiUniemensdipSettimaneCommand = new DelegateCommand(o => CancEventiUniemensdip(),
                o => true);
            ModificaEventiUniemensdipSettimaneCommand =
                new CommandConParametri(this.ModificaEventiUniemensdip, o => true);
            NuovoUniemensDipGiornoCommand = new DelegateCommand(o => NuovoUniemensDipGiorno(),
                o => true);
            AggiornaUniemensDipGiornoCommand = new DelegateCommand(o => AggiornaUniemensDipGiorno(),
                o => true);
            CancellaUniemensDipGiornoCommand = new DelegateCommand(o => CancellaUniemensDipGiorno(),
                o => CanCancellaUniemensDipGiorno());
            NuovoUniemensDipGiornoDettaglioCommand = new DelegateCommand(o => NuovoUniemensDipGiornoDettaglio(),
                o => true);
            AggiornaUniemensDipGiornoDettaglioCommand = new DelegateCommand(o => AggiornaUniemensDipGiornoDettaglio(),
                o => true);
            CancellaUniemensDipGiornoDettaglioCommand = new DelegateCommand(o => CancellaUniemensDipGiornoDettaglio(),
                o => CanCancellaUniemensDipGiornoDettaglio());
            NuovoUniemensdipCIGCommand = new DelegateCommand(o => NuovoUniemensdipCIG(),
                o => true);
            NuovasettimUniemensdipCIGCommand = new DelegateCommand(o => NuovaSettimUniemensdipCIG(),
                o => CanNuovaSettimUniemensdipCIG());
            AggiornaUniemensdipCIGCommand = new DelegateCommand(o => AggiornaUniemensdipCIG(),
                o => CanAggiornaUniemensdipCIG());
            CancellaUniemensdipCIGCommand = new DelegateCommand(o => CancellaUniemensdipCIG(),
                o => CanCancellaUniemensdipCIG());
            NuovoUniemensdipVariazioniCommand = new DelegateCommand(o => NuovoUniemensdipVariazioni(),
                o => true);
            AggiornaUniemensdipVariazioniCommand = new DelegateCommand(o => AggiornaUniemensdipVariazioni(),
                o => CanAggiornaUniemensdipVariazioni());
            CancellaUniemensdipVariazioniCommand = new DelegateCommand(o => CancellaUniemensdipVariazioni(),
                o => CanCancellaUniemensdipVariazioni());
            NuovoUniemensMesePrecCommand = new DelegateCommand(o => NuovoUniemensMesePrec(),
                o => true);
            AggiornaUniemensdipMesePrecCommand = new DelegateCommand(o => AggiornaUniemensdipMesePrec(),
                o => true);
            CancellaUniemensdipMesePrecCommand = new DelegateCommand(o => CancellaUniemensdipMesePrec(),
                o => CanCancellaUniemensdipMesePrec());
            AggSettUniemensdipMesePrecCommand = new DelegateCommand(o => AggSettUniemensdipMesePrec(),
                o => true);
            CancSettUniemensdipMesePrecCommand = new DelegateCommand(o => CancSettUniemensdipMesePrec(),
                o => CanCancSettUniemensdipMesePrec());
            AggEventiUniemensdipMesePrecCommand = new DelegateCommand(o => AggEventiUniemensdipMesePrec(),
                o => CanAggEventiUniemensdipMesePrec());
            CancEventiUniemensdipMesePrecCommand = new DelegateCommand(o => CancEventiUniemensdipMesePrec(),
                o => CanCancEventiUniemensdipMesePrec());
            ModificaEventiUniemensdipMesePrecCommand =
                new CommandConParametri(this.ModificaEventiUniemensdipMesePrec, o => true);
            // The CIG authorisation command reuses the debit/credit enable check, so it is enabled
            // and disabled together with DebitoCreditoUniemensdipCommand.
            AutorizCIGUniemensdipCommand = new CommandConParametri(this.AutorizCIGUniemensdip, o => CanDebitoCreditoUniemensdip());
            NuovoUniemensdipAutorizCIGCommand = new DelegateCommand(o => NuovoUniemensdipAutorizCIG(),
                o => true);
            AggiornaUniemensdipAutorizCIGCommand = new DelegateCommand(o => AggiornaUniemensdipAutorizCIG(),
                o => CanAggiornaUniemensdipAutorizCIG());
            CancellaUniemensdipAutorizCIGCommand = new DelegateCommand(o => CancellaUniemensdipAutorizCIG(),
                o => CanCancellaUniemensdipAutorizCIG());
            NuovoUniemensCollaboratoriCommand = new DelegateCommand(o => NuovoUniemensCollaboratori(),
                o => true);
            AggiornaUniemensCollaboratoriCommand = new DelegateCommand(o => AggiornaUniemensCollaboratori(),
                o => CanAggiornaUniemensCollaboratori());
            CancellaUniemensCollaboratoriCommand = new DelegateCommand(o => CancellaUniemensCollaboratori(),
                o => CanCancellaUniemensCollaboratori());
            DipendentiUniemensCorrezioniCommand = new DelegateCommand(o => DipendentiUniemensCorrezioni(),
                o => true);
            AggiungiMeseUniemensCorrezioniCommand = new DelegateCommand(o => AggiungiMeseUniemensCorrezioni(),
                o => true);
            // Send and delete of corrections share one enable check, so they are always enabled or
            // disabled together.
            InvioUniemensCorrezioniCommand = new DelegateCommand(o => InvioUniemensCorrezioni(),
                o => CanInvioEliminaUniemensCorrezioni());
            EliminaUniemensCorrezioniCommand = new DelegateCommand(o => EliminaUniemensCorrezioni(),
                o => CanInvioEliminaUniemensCorrezioni());
            CancellaUniemensCorrezioniCommand = new DelegateCommand(o => CancellaUniemensCorrezioni(),
                o => true);
            EseguiOperazioniStraordinarieUniemensCommand =
                new DelegateCommand(o => EseguiOperazioniStraordinarieUniemens(), o => true);
            NuovoUniemensSindacatoCommand = new DelegateCommand(o => NuovoUniemensSindacato(),
                o => true);
            AggiornaUniemensSindacatoCommand = new DelegateCommand(o => AggiornaUniemensSindacato(),
                o => CanAggiornaUniemensSindacato());
            CancellaUniemensSindacatoCommand = new DelegateCommand(o => CancellaUniemensSindacato(),
                o => CanCancellaUniemensSindacato());
            GeneraFileUniemensPosAgriCommand = new DelegateCommand(o => GeneraFileUniemensPosAgri(),
                o => true);
            InfoAggCausaliContribUniemensdipCommand = new DelegateCommand(o => InfoAggCausaliContribUniemensdip(),
                o => true);
            NuovoUniemensdipInfoAggCommand = new DelegateCommand(o => NuovoUniemensdipInfoAgg(),
                o => true);
            AggiornaUniemensdipInfoAggCommand = new DelegateCommand(o => AggiornaUniemensdipInfoAgg(),
                o => CanAggiornaUniemensdipInfoAgg());
            CancellaUniemensdipInfoAggCommand = new DelegateCommand(o => CancellaUniemensdipInfoAgg(),
                o => CanCancellaUniemensdipInfoAgg());
        }
        #endregion
        #region Methods

        private bool swcontrollouniemensdiprova = false;
        /// <summary>
        /// Relative path, resolved against the process working directory, so the validator is found
        /// only when the application runs from the folder that contains Eseguibili.
        /// </summary>
        private string eseguibilecontrollo = ".\\Eseguibili\\inps-controlli-uniemens-auto\\INPS.ValidatoreAuto.exe";
        private bool swfinito = false;

        /// <summary>
        /// Opens the firm search dialog and makes the chosen firm the current one for the whole
        /// application, not only for this view model.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda ricercaAzienda = new WPFRicercaAzienda();
            var aziendaScelta = ricercaAzienda.ShowDialog();
            // Closing the dialog without a choice leaves the current firm and the global settings
            // unchanged.
            if (aziendaScelta == null) return;
            // The firm id is narrowed to short, so an id outside the short range would not
            // round-trip.
            InfoGlobali.IdAziendaCorrente = (short?)aziendaScelta.Id;
            InfoGlobali.AziendaCorrente = aziendaScelta.RagionprineVane;
            Main.DataAccess.CambioAziendaProvider ca = new Main.DataAccess.CambioAziendaProvider();
            // User data is refreshed after the global firm is set and before the firm is loaded
            // here, so the refresh sees the new firm.
            ca.AggiornaUtenti();
            // The cast reads back the value just stored, so it is never null at this point.
            CaricaAzienda((short)InfoGlobali.IdAziendaCorrente);
        }
        /// <summary>
        /// Carica i dati iniziali
        /// </summary>
        ///
        public void CaricaAzienda(short idAzienda)
        {
            // AziendaCorrente becomes null when the id is not in LAziende, and CaricaStudio then
            // leaves the office untouched.
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
            CaricaStudio();
        }

        /// <summary>
        /// Selects the professional office of the current firm; does nothing when there is no
        /// current firm or the office list was not loaded.
        /// </summary>
        public void CaricaStudio()
        {
            if (AziendaCorrente == null) return;
            if (LStudio != null)
            {
                // Cleared first so a firm with no matching office never keeps the previous firm's
                // office.
                StudioCorrente = null;
                var studecorrente = LStudio.FirstOrDefault(z => z.IdStudio == AziendaCorrente.IdStudio);
                // A clone is stored, so edits made through StudioCorrente do not change the
                // instance held in LStudio until they are saved.
                if (studecorrente != null) StudioCorrente = (Studio) studecorrente.Clone();
            }
        }

        /// <summary>
        /// Shows the offices in a selection dialog; the chosen entry is handled in
        /// DialogClosedStudio.
        /// </summary>
        private void RicercaStudio()
        {
            // Without a loaded office list the dialog is not opened at all.
            if (LStudio == null) return;
            
            ObservableCollection<ModelRicerca> ls = new ObservableCollection<ModelRicerca>();
            foreach (var item in LStudio)
            {
                // The office id goes in as the code text, so the close handler has to parse it
                // back to find the office.
                ls.Add(new ModelRicerca(){Codice = item.Id.ToString(),Descrizione = item.RagionprineVane.ToString()});
            }
            var p = new UCUniemensModelDialogHost(ls);
            p.Title = "Seleziona un professionista";
            p.Show(DialogClosedStudio);
        }
    

        #endregion


        void DialogClosedStudio(IUniemensModalDialogHost dialogHost)
        {
            // An empty return value means the dialog was closed with no choice, and the current
            // studio is left unchanged.
            string idstudio = ((UCUniemensModelDialog)dialogHost.HostedContent).ValoreRitorno;

            if (String.IsNullOrEmpty(idstudio))
                return;
            // The returned id must be numeric, since Convert.ToInt32 throws on any other text.
            Studio temp = LStudio.FirstOrDefault(z => z.Id == System.Convert.ToInt32(idstudio));
            // A clone is kept so that edits to the current studio do not change the entry in
            // LStudio.
            StudioCorrente = (Studio)temp.Clone();

        }

        bool CanCreaFileUniemens()
        {
            // Generation is allowed only once a filing office is set. Without any entity row, it
            // stays empty until the user fills it in.
            if (UniemensGenerazioneCorrente == null) return false;
            return !string.IsNullOrEmpty(UniemensGenerazioneCorrente.SedePresentazione);
        }

        void GeneraUniemens()
        {
            // Each generation starts from a fresh object and with no correction selected, so
            // settings from an earlier run are not carried over.
            UniemensGenerazioneCorrente = new Uniemensgenerazione();
            UniemensCorrezioneCorrente = null;
            //ho inserito automaticamente la sede di presentazione
            if (AziendaCorrente.AziendeEnti != null)
            {
                // The filing office always comes from the first entity row only. Matricola must be
                // at least 2 characters or Substring throws. Example: "1234567890" gives "12" +
                // "90" = "1290".
                Aziendeenti ee = AziendaCorrente.AziendeEnti.FirstOrDefault();
                if (ee != null)
                    UniemensGenerazioneCorrente.SedePresentazione = ee.Matricola.Substring(0, 2) + ee.Matricola.Substring(ee.Matricola.Length - 2, 2);
            }

            // The tag table is built only once and reused on later generations.
            if (LUniemensgenerazioneTAG == null)
                CaricaLUniemensgenerazioneTAG();
            // The check flag is only ever raised here, never cleared, and the object was just
            // created, so it mirrors swControllabile.
            if (swControllabile)
                UniemensGenerazioneCorrente.swControlloFile = true;
            InfoPage.VediPage<UCUniemensGeneraFile>(ListaUC, this);

        }

        /// <summary>
        /// This maps each Tipo code to the element names used for bridator description, reason code and
        /// amount. Codes from 1 to 15 are the ordinary items, 501 to 510 are the additional
        /// sections, and 551 to 559 are the adjustment items. The Tipo values must stay unique for
        /// lookups by type.
        /// </summary>
        void CaricaLUniemensgenerazioneTAG()
        {
            //1 - MAL - Malattia
            LUniemensgenerazioneTAG = new ObservableCollection<UniemensgenerazioneTAG>();
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 1, Descrizione = "MalADebito", Causale = "CausaleVersMal", Importo = "ImportoVersMal" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 2, Descrizione = "MalACredAltre", Causale = "CausaleRecMal", Importo = "ImportoRecMal" });
            //2 - MAT - Maternità
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 3, Descrizione = "MatADebito", Causale = "CausaleVersMat", Importo = "ImportoVersMat" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 4, Descrizione = "MatACredAltre", Causale = "CausaleRecMat", Importo = "ImportoRecMat" });
            //3 - ANF - Assegni
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 5, Descrizione = "ANFADebito", Causale = "CausaleRestituzANF", Importo = "ImportoRestituzANF" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 6, Descrizione = "ANFACredAltre", Causale = "CausaleRecANF", Importo = "ImportoRecANF" });

            //4 - CIG ordinaria
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 7, Descrizione = "CIGOrdADebito", Causale = "CausaleContrAddCIGO", Importo = "ImportoContrAddCIGO" });

            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 8, Descrizione = "CIGOACredAltre", Causale = "CausaleCongCIGO", Importo = "ImportoCongCIGO" });

            //6 - Cig Straordinaria

            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 9, Descrizione = "CIGStraordADebito", Causale = "CausaleContrAddCIGS", Importo = "ImportoContrAddCIGS" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 10, Descrizione = "CIGSACredAltre", Causale = "CausaleCongCIGS", Importo = "ImportoCongCIGS" });

            //7 - Fondi Pensione
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 11, Descrizione = "FondiDiversi", Causale = "CausaleTrattPens", Importo = "ImportoTrattPens" });

            //8 - Altre a credito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 12, Descrizione = "AltreACredito", Causale = "CausaleACredito", Importo = "ImportoACredito" });

            //9 - Misure compensative di riduzione del cuneo fiscale a debito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 13, Descrizione = "MisCompADebito", Causale = "CausaleMCADeb", Importo = "ImportoMCADeb" });

            //10 - Misure compensative di riduzione del cuneo fiscale a credito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 14, Descrizione = "MisCompACredito", Causale = "CausaleMCACred", Importo = "ImportoMCACred" });

            //11 - Altre a debito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 15, Descrizione = "AltreADebito", Causale = "CausaleADebito", Importo = "ImportoADebito" });

            //50 Info Statistiche
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 501, Descrizione = "InfoStat", Causale = "InfoStatTipo", Importo = "InfoStatNum" });

            //51 Adesioni Fondo Pensione
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 502, Descrizione = "Adesione", Causale = "CodFondo", Importo = "NumDip" });

            //52 Contributo Assistenza Contrattuale
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 503, Descrizione = "ContribAssistContrattuale", Causale = "CodAssociazione", Importo = "ImportoContributo" });

            //53 e 54 Accantonamento e Recupero TFR presso INPS
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 504, Descrizione = "VersTFR", Causale = "CausaleVersTFR", Importo = "ImportoVersTFR" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 505, Descrizione = "RecuperoTFR", Causale = "CausaleRecTFR", Importo = "ImportoRecTFR" });

            //55 e 56 Accantonamento e Recupero Fondi Pensione Bancari
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 506, Descrizione = "VersPensBancari", Causale = "CausaleVersPens", Importo = "ImportoVersPens" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 507, Descrizione = "RecuperoPensBancari", Causale = "CausaleRecPens", Importo = "ImportoRecPens" });

            //57 Recupero Prestazioni dai Fondi di Solidarietà
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 508, Descrizione = "RecuperoPrestFondiSol", Causale = "CausaleRecPrest", Importo = "ImportoRecPrest" });
            //Totali a Credito/ Debito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 509, Descrizione = "AltrePartiteACredito", Causale = "CausaleACredito", Importo = "SommaACredito" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 510, Descrizione = "AltrePartiteADebito", Causale = "CausaleADebito", Importo = "SommaADebito" });
            //551 - CIG ordinaria
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 551, Descrizione = "CongCIGOADebito", Causale = "CongCIGOCausAdd", Importo = "CongCIGOImpAdd" });

            //552 - CIG ordinaria Altre
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 552, Descrizione = "CongCIGOAltre", Causale = "CongCIGOAltCaus", Importo = "CongCIGOAltImp" });

            //553 - CIG Straordinaria
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 553, Descrizione = "CongCIGSADebito", Causale = "CongCIGSCausAdd", Importo = "CongCIGSImpAdd" });

            //554 - CIG Straordinaria Altre
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 554, Descrizione = "CongCIGSAltre", Causale = "CongCIGSAltCaus", Importo = "CongCIGSAltImp" });

            //555 - CIG Deroga
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 555, Descrizione = "CongCIGDADebito", Causale = "CongCIGDCausAdd", Importo = "CongCIGDImpAdd" });

            //556 - Solidarietà Altre
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 556, Descrizione = "CongSOLAltre", Causale = "CongSOLAltCaus", Importo = "CongSOLAltImp" });

            //557 - Prestazioni Fondi di Solidarietà - Debito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 557, Descrizione = "CongFSolADebito", Causale = "CongFSolCausaleADebito", Importo = "CongFSolImportoADebito" });

            //558 - Prestazioni Fondi di Solidarietà - Credito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 558, Descrizione = "CongFSolACredito", Causale = "CongFSolCausaleACredito", Importo = "CongFSolImportoACredito" });


            //559  CIG Deroga Altre CREDITO
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 559, Descrizione = "CongCIGDACredito", Causale = "CongCIGDAltCaus", Importo = "CongCIGDAltImp" });

        }

        /// <summary>
        /// This is the path of the file the worker writes. FineFile checks it and then moves it or
        /// hands it to the checking module.
        /// </summary>
        public string NomeFileUniemens { get; set; }
        public int SpaziFileUniemens { get; set; }


        public string TipoDenunciaUniemens { get; set; }


        private void CreaFileUniemens()
        {
            swfinito = false;
            BackgroundWorker bw = new BackgroundWorker();
            
            // The Cig flag picks which worker body fills the file; each run attaches exactly one
            // of the two thread methods, so a generation never mixes both paths.
            if (!UniemensGenerazioneCorrente.swUniemensCig)
                bw.DoWork += CreaFileUniemensThread;
            else   //Ho creato un flag per far fare la strada di no ritorno sul lancio dell'Uniemens 41
                bw.DoWork += CreaFileUniemensThread41;
            bw.RunWorkerAsync();
            bw.RunWorkerCompleted += FineFile;
        }

        /// <summary>
        /// This entry point runs without the user picking anything. It forces a single-company run
        /// with the file check on, so FineFile skips the save dialog and goes to the checking
        /// module.
        /// </summary>
        public void CreaFileUniemensEsterno(int idazienda, int mese, int anno)
        {
            // If no company matches idazienda, AziendaCorrente is null and the accesses below
            // throw.
            AziendaCorrente = provider.GetAziende().FirstOrDefault(x => x.Id == idazienda);
            MeseCorrente = mese;
            AnnoCorrente = anno;

            UniemensGenerazioneCorrente = new Uniemensgenerazione();
            UniemensGenerazioneCorrente.swSingolaAzienda = true;
            UniemensGenerazioneCorrente.swControlloFile = true;
            swcontrollouniemensdiprova = true;
            UniemensCorrezioneCorrente = null;
            //ho inserito automaticamente la sede di presentazione
            if (AziendaCorrente.AziendeEnti != null)
            {
                // Same derivation as in GeneraUniemens: first two plus last two characters of the
                // first entity's matricola, for example "1234567890" gives "1290".
                Aziendeenti ee = AziendaCorrente.AziendeEnti.FirstOrDefault();
                if (ee != null)
                    UniemensGenerazioneCorrente.SedePresentazione = ee.Matricola.Substring(0, 2) + ee.Matricola.Substring(ee.Matricola.Length - 2, 2);
            }

            if (LUniemensgenerazioneTAG == null)
                CaricaLUniemensgenerazioneTAG();

            // No generation page is shown here; the file is built straight away in the background.
            CreaFileUniemens();
        }



        /// <summary>
        /// Runs when the background worker finishes. Without the check flag it shows errors, prints
        /// the excluded companies, and saves the file. With the flag it passes the file to the
        /// checking module and then prints the same list.
        /// </summary>
        private void FineFile(object sender, RunWorkerCompletedEventArgs e)
        {

            // The flag is set before any other check so the end of generation is recorded even
            // when no file was produced or the method returns early to show errors.
            swfinito = true;//Forzo il controllo sul risultato del file uniemens
            if (File.Exists(NomeFileUniemens))
            {
                //Se lancio il programma dall'esterno non faccio visualizzare gli errori
                if (!UniemensGenerazioneCorrente.swControlloFile)
                {
                    // If the error viewer returns true the flow stops here, so no excluded-company
                    // list is printed and the file is not moved.
                    if (ListaUniemensErrori.Count() > 0)
                        if (VediErroriFileUniemens())
                            return;
                    //VA BENE ED ALLORA QUI DEVO POPOLARE 
                    if (UniemensGenerazioneCorrente.swElencoAziende == true)
                    {
                        // Companies are taken in RagionprineVane order so the printed list comes
                        // out alphabetical. A company with several entity rows can appear once per
                        // excluded row.
                        foreach (Aziende aa in laziende.OrderBy(z => z.RagionprineVane))
                        {

                            foreach (Aziendeenti ae in aa.AziendeEnti)
                            {
                                // A null exclusion flag counts as not excluded. Only excluded rows
                                // are listed, each tagged "-ESCLUSA" with an empty matricola when
                                // none is set.
                                if (ae.swEsclusioneInvio.GetValueOrDefault())
                                    ListaUniemensAziendeFile.Add(new UniemensAziendeFile() { RagionprineVaneAzienda = aa.RagionprineVane + "-ESCLUSA", Matricola = String.IsNullOrEmpty(ae.Matricola) ? string.Empty : ae.Matricola });
                            }
                        }
                        // The report dialog opens only when at least one row was collected, so an
                        // empty list prints nothing.
                        if (ListaUniemensAziendeFile.Count() > 0)
                        {
                            List<ParametriReport> parametri = new List<ParametriReport>();
                            ParametriReport temp = new ParametriReport();
                            temp.Nome = "Intestazione";
                            temp.Valore = "Lista aziende file uniemens  Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                            parametri.Add(temp);
                            ElsatixRepo dr = new ElsatixRepo("Uniemens", ListaUniemensAziendeFile, "UniemensStampaAziendeFile.rdlc", parametri);
                            dr.ShowDialog();

                       }
                    }
        
                    try
                    {
                        // The chosen folder and the fixed name uniemens.xml together form the
                        // destination. An existing file there is deleted first, because File.Move
                        // does not overwrite. Any failure in choosing, deleting or moving is shown
                        // as a message and leaves the generated file where it was.
                        string n = Varie.SceltaDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop));
                        string nomefile = n + @"\uniemens.xml";
                        if (File.Exists(nomefile))
                            File.Delete(nomefile);
                        File.Move(NomeFileUniemens, nomefile);

                        MessageBox.Show("Fine generazione file", InfoGlobali.TitoloMessaggio);
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message);
                    }
                }

            }
            //Lancio il programma dall'esterno
            if (UniemensGenerazioneCorrente.swControlloFile)
            {
                // When the check flag is set, the file at NomeFileUniemens is handed to the
                // checking module in place and is never moved to a chosen folder. The check runs
                // even if the file does not exist.
                ControlliTelematiciVVM controlli = new ControlliTelematiciVVM(StudioCorrente.IdStudio);
                // The company code is passed only for single-company runs, and null means every
                // company. "NOCOLLAB" is sent only when collaborators are excluded. The last
                // argument carries the trial-check flag, which only the external entry point sets.
                controlli.AvviaControlloUniemensEsterno(NomeFileUniemens, UniemensGenerazioneCorrente.swSingolaAzienda ? (int?)AziendaCorrente.Codice : null,
                    annocorrente, mesecorrente, UniemensGenerazioneCorrente.swEscludiCollaboratori ? "NOCOLLAB" : null, swcontrollouniemensdiprova);
                // This builds the same excluded-company list as the save path, here printed after
                // the check has been started.
                if (UniemensGenerazioneCorrente.swElencoAziende == true)
                {
                    foreach (Aziende aa in laziende.OrderBy(z => z.RagionprineVane))
                    {

                        foreach (Aziendeenti ae in aa.AziendeEnti)
                        {
                            if (ae.swEsclusioneInvio.GetValueOrDefault())
                                ListaUniemensAziendeFile.Add(new UniemensAziendeFile() { RagionprineVaneAzienda = aa.RagionprineVane + "-ESCLUSA", Matricola = String.IsNullOrEmpty(ae.Matricola) ? string.Empty : ae.Matricola });
                        }
                    }
                    if (ListaUniemensAziendeFile.Count() > 0)
                    {
                        List<ParametriReport> parametri = new List<ParametriReport>();
                        ParametriReport temp = new ParametriReport();
                        temp.Nome = "Intestazione";
                        temp.Valore = "Lista aziende file uniemens  Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                        parametri.Add(temp);
                        ElsatixRepo dr = new ElsatixRepo("Uniemens", ListaUniemensAziendeFile, "UniemensStampaAziendeFile.rdlc", parametri);
                        dr.ShowDialog();

                    }

                }
            }

        }



        /// <summary>
        /// Background worker body that writes the whole declaration file. Every helper reopens the
        /// file in append mode, so the XML is only well formed if each opening write is matched by
        /// bridator closing write in the same order. SpaziFileUniemens is the nesting depth; each open
        /// adds one and each close takes one away.
        /// </summary>
        private void CreaFileUniemensThread(object sender, DoWorkEventArgs e)
        {
            if (StudioCorrente == null)
            {
                MessageBox.Show("Attenzione bisogna selezionare uno studio per poter generare il file", InfoGlobali.TitoloMessaggio);
                return;
            }
            ListaUniemensErrori = new ObservableCollection<UniemensErrori>();
            ListaUniemensAziendeFile = new ObservableCollection<UniemensAziendeFile>();
            bool swIntestaStudio = false;
            bool swIntestaEnte = false;
            SpaziFileUniemens = 0;
            // One output folder per terminal under the shared server folder, so workstations do
            // not overwrite each other's uniemens.xml.
            string nomeDirectoryLayout = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Uniemens\" + InfoGlobali.NomeTerminale;
            NomeFileUniemens = nomeDirectoryLayout + @"\uniemens.xml";
            if (!System.IO.Directory.Exists(nomeDirectoryLayout))
                System.IO.Directory.CreateDirectory(nomeDirectoryLayout);
            // The file is deleted first because every later write appends; a leftover file would
            // get a second document appended to it.
            if (System.IO.File.Exists(NomeFileUniemens))
                System.IO.File.Delete(NomeFileUniemens);
            SpaziFileUniemens = 0;
            IEnumerable<Aziende> ListaAziende = provider.GetAziende().Where(z => z.IdStudio == StudioCorrente.IdStudio);
            // In single-company mode only AziendaCorrente is kept, and idazienda below narrows the
            // Uniemens query the same way.
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                ListaAziende = ListaAziende.Where(z => z.Id == AziendaCorrente.Id);
            ObservableCollection<Aziende> ListaAziende2 = new ObservableCollection<Aziende>();
            // Only companies with at least one linked entity go on; companies with none are never
            // written.
            foreach (var item in ListaAziende)
            {
                if (item.AziendeEnti.Count() > 0)
                    if (item.AziendeEnti.Select(z => z.swEsclusioneInvio != true).Count() > 0)
                    {
                        ListaAziende2.Add(item);
                    }
            }
            AziendaCalcolata = "Inizio calcolo";
            int? idazienda = null;
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                idazienda = AziendaCorrente.Id;
            // The last argument is false here and true in CreaFileUniemensThread41, which selects
            // the rows each layout writes.
            var ListaUniemens = provider.GetUniemens((short)AnnoCorrente, (byte)MeseCorrente, idazienda, false);
            // Company-only mode writes PosContributiva with Composizione "FC" and no employee
            // bodies, followed by the company data block.
            if (UniemensGenerazioneCorrente.swSoloDenunciaAziendale)
            {
                // Keeps only companies that have an entity record carrying one of the listed
                // Causale codes in Ttag, or a collaborator with one of the listed CodCalamita
                // codes. The duplicate check on Codice stops a company with several matching
                // entities from being added twice.
                if (UniemensGenerazioneCorrente.swSoloSospensioneCodiv19)
                {
                    List<Aziende> los = ListaAziende2.ToList();
                    ListaAziende2 = new ObservableCollection<Aziende>();
                    foreach (var aziendaappoggio in los)
                    {
                        bool sw = false;
                        foreach (var aziendeentiappoggio in aziendaappoggio.AziendeEnti.Where(z => z.swEsclusioneInvio != true))
                        {
                             var uea = provider.GetUniemensAzienda(aziendeentiappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                            if (uea != null)
                                if (uea?.Ttag != null)
                                {
                                    if (uea.Ttag.FirstOrDefault(z => z.Causale == "N966" || z.Causale == "N967" || z.Causale == "N968" || z.Causale == "N969" || z.Causale == "N970" || z.Causale == "N971" || z.Causale == "N972" || z.Causale == "N973" || z.Causale == "N974" || z.Causale == "N975" || z.Causale == "N976" || z.Causale == "N977") != null)
                                    {
                                        if (ListaAziende2.FirstOrDefault(z => z.Codice == aziendaappoggio.Codice) == null)
                                            ListaAziende2.Add(aziendaappoggio);
                                        sw = true;
                                    }
                                }
                            // The collaborator check only runs while no Causale match has been
                            // found for this company.
                            if (!sw)
                            {
                                var ListaCollaboratori = provider.GetUniemensCollaboratori(aziendaappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                                if (ListaCollaboratori.Where(z=>z.CodCalamita == "24" || z.CodCalamita == "25" || z.CodCalamita == "26" || z.CodCalamita == "27" || z.CodCalamita == "28" || z.CodCalamita == "29" || z.CodCalamita == "30" || z.CodCalamita == "31" || z.CodCalamita == "32" || z.CodCalamita == "33" || z.CodCalamita == "34" || z.CodCalamita == "35" || z.CodCalamita == "36").Count() > 0)
                                    if (ListaAziende2.FirstOrDefault(z => z.Codice == aziendaappoggio.Codice) == null)
                                        ListaAziende2.Add(aziendaappoggio);
                            }
                        }
                    }
                }
                foreach (Aziende aziendaappoggio in ListaAziende2)
                {
                    AziendaCalcolata = aziendaappoggio.RagionprineVane;
                    TipoDenunciaUniemens = string.Empty;
                    swIntestaEnte = false;
                    foreach (Aziendeenti aeappoggio in aziendaappoggio.AziendeEnti.Where(z => z.swEsclusioneInvio != true))
                    {
                        bool sw = false;
                        // The loop only sends the entity header once, through sw. No employee body
                        // is written in this mode.
                        foreach (Uniemens.Model.Uniemens uappoggio in ListaUniemens.Where(z => z.IdAziendeEnti == aeappoggio.Id))
                        {
                            // Writes the file and company headers the first time anything is
                            // output, so companies and entities with no data leave no empty
                            // elements.
                            ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);                           
                            if (!sw)
                            {
                                sw = true;
                                IntestaAziendaEnteUniemensDipendenti(aeappoggio,"FC");
                            }                                
                        }
                        if(sw)
                        {
                            Uniemensazienda ua = provider.GetUniemensAzienda(aeappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                            if (ua != null)
                                DatiAziendaliUniemens(ua,"<DenunciaAziendale>");
                        }
                        else
                        {
                            Uniemensazienda ua = provider.GetUniemensAzienda(aeappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                            if(ua != null)
                            {
                                ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                                sw = true;
                                IntestaAziendaEnteUniemensDipendenti(aeappoggio, "FC");
                                DatiAziendaliUniemens(ua, "<DenunciaAziendale>");
                            }                                
                        }
                        // Closes the position only when one was opened, keeping the depth
                        // balanced.
                        if(sw)
                            ChiudiAziendaEnteUniemens();
                    }
                    if (!UniemensGenerazioneCorrente.swEscludiCollaboratori)
                    {
                        TipoDenunciaUniemens = string.Empty;
                        var ListaCollaboratori = provider.GetUniemensCollaboratori(aziendaappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                        // This output filter lists one code fewer than the selection filter above.
                        // A company chosen only through code "36" then writes no collaborators
                        // from this loop.
                        foreach (var cappoggio in ListaCollaboratori.Where(z => z.CodCalamita == "24" || z.CodCalamita == "25" || z.CodCalamita == "26" || z.CodCalamita == "27" || z.CodCalamita == "28" || z.CodCalamita == "29" || z.CodCalamita == "30" || z.CodCalamita == "31" || z.CodCalamita == "32" || z.CodCalamita == "33" || z.CodCalamita == "34" || z.CodCalamita == "35"))
                        {
                            ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                            // TipoDenunciaUniemens doubles as the "section open" flag. The header
                            // sets it to the closing tag, so an empty value means
                            // ListaCollaboratori has not been written yet.
                            if (TipoDenunciaUniemens.Length == 0)
                            {
                                IntestaAziendaEnteUniemensCollaboratori(aziendaappoggio);
                            }
                            CorpoFileUniemensCollaboratori(cappoggio);
                        }
                        // Closes ListaCollaboratori only if at least one collaborator was written.
                        if (TipoDenunciaUniemens.Length > 0)
                            ChiudiAziendaEnteUniemens();
                    }
                    // swIntestaEnte here means the Azienda element was opened, through
                    // ControllaIntestaFile's ref parameter.
                    if (swIntestaEnte)
                        ChiudiAziendaUniemens();
                }
                // The root element is closed only if the header was written. With no data at all
                // the file is never created, since it was deleted above.
                if (swIntestaStudio)
                    ChiudiFileUniemens();
            }
            else
            {
                foreach (Aziende aziendaappoggio in ListaAziende2)
                {
                    AziendaCalcolata = aziendaappoggio.RagionprineVane;
                    TipoDenunciaUniemens = string.Empty;
                    swIntestaEnte = false;
                    foreach (Aziendeenti aeappoggio in aziendaappoggio.AziendeEnti.Where(z => z.swEsclusioneInvio != true))
                    {
                        bool sw = false;
                        foreach (Uniemens.Model.Uniemens uappoggio in ListaUniemens.Where(z => z.IdAziendeEnti == aeappoggio.Id))
                        {
                            
                            ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                            if (!sw)
                            {
                                sw = true;
                                // Full declaration: Composizione "CP", with one body per employee
                                // row after the single header.
                                IntestaAziendaEnteUniemensDipendenti(aeappoggio,"CP");
                            }
                            CorpoFileUniemensDipendenti(uappoggio);
                        }
                        if (sw)
                        {
                            Uniemensazienda ua = provider.GetUniemensAzienda(aeappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                            if (ua != null)
                                DatiAziendaliUniemens(ua, "<DenunciaAziendale>");
                        }
                        else
                        {
                            Uniemensazienda ua = provider.GetUniemensAzienda(aeappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                            if (ua != null)
                            {
                                ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                                sw = true;
                                IntestaAziendaEnteUniemensDipendenti(aeappoggio, "CP");
                                DatiAziendaliUniemens(ua, "<DenunciaAziendale>");
                            }
                        }
                        if (sw)
                            ChiudiAziendaEnteUniemens();
                    }
                    if (!UniemensGenerazioneCorrente.swEscludiCollaboratori)
                    {
                        TipoDenunciaUniemens = string.Empty;
                        var ListaCollaboratori = provider.GetUniemensCollaboratori(aziendaappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                        foreach (var cappoggio in ListaCollaboratori)
                        {
                            ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                            if (TipoDenunciaUniemens.Length == 0)
                            {
                                IntestaAziendaEnteUniemensCollaboratori(aziendaappoggio);
                            }
                            CorpoFileUniemensCollaboratori(cappoggio);
                        }
                        if (TipoDenunciaUniemens.Length > 0)
                            ChiudiAziendaEnteUniemens();
                    }
                    // Public-sector positions are written only for periods from the year and month
                    // in this condition onward.
                    if (AnnoCorrente > 2012 || (AnnoCorrente == 2012 && MeseCorrente >= 10))
                    {
                        // Only the first entity of the INPDAP type is used.
                        var AziendaPosizioniINPDAP = aziendaappoggio.AziendeEnti.FirstOrDefault(z => z.TipoEnte == (int)Enti.EnteAutomatico.INPDAP);
                        if (AziendaPosizioniINPDAP != null)
                            if (AziendaPosizioniINPDAP.swEsclusioneInvio != true)
                            {
                                var ListaPosizioniINPDAP = provider.GetUniemensINPDAP(AziendaPosizioniINPDAP.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                                if (ListaPosizioniINPDAP.Count() > 0)
                                {
                                    TipoDenunciaUniemens = string.Empty;
                                    bool sw = false;
                                    foreach (var iappoggio in ListaPosizioniINPDAP)
                                    {
                                        ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                                        if (TipoDenunciaUniemens.Length == 0)
                                        {
                                            IntestaAziendaEnteUniemensINPDAP(aziendaappoggio, AziendaPosizioniINPDAP);
                                        }
                                        if (!sw)
                                        {
                                            // PosPA is opened once, after ListaPosPA, and wraps
                                            // every position. It is closed below with the depth
                                            // decremented before the write, so both tags line up.
                                            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
                                            {
                                                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<PosPA>");
                                                SpaziFileUniemens += 1;
                                            }
                                            sw = true;
                                        }
                                        CorpoFileUniemensINPDAP(aziendaappoggio, iappoggio);
                                    }
                                    if (sw)
                                    {
                                        using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
                                        {
                                            SpaziFileUniemens -= 1;
                                            sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "</PosPA>");
                                        }
                                    }
                                    // Closes ListaPosPA through the tag stored by
                                    // IntestaAziendaEnteUniemensINPDAP.
                                    if (TipoDenunciaUniemens.Length > 0)
                                        ChiudiAziendaEnteUniemens();
                                }
                            }
                    }
                    // Entertainment-worker positions open the Azienda element directly instead of
                    // through ControllaIntestaFile. If this is the first output in the file,
                    // DatiMittente and DenunceMensili have not been written.
                    foreach (Aziendeenti appoggioenti in aziendaappoggio.PosizioniEnpals)
                        if (appoggioenti.swEsclusioneInvio != true)
                        {
                            LUniemensEnpals = provider.GetDatiEnpals(appoggioenti.Id, AnnoCorrente, MeseCorrente);
                            if (LUniemensEnpals.Count > 0)
                            {
                                if (!swIntestaEnte)
                                {
                                    IntestaAziendaUniemens(aziendaappoggio);
                                    swIntestaEnte = true;
                                }
                                // One writer is shared with CorpoFileUniemensEnpals, so the body
                                // is written between the open and close tags in a single append.
                                using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
                                {
                                    sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<PosSportSpet>");
                                    SpaziFileUniemens += 1;
                                    CorpoFileUniemensEnpals(aziendaappoggio, appoggioenti.Matricola, LUniemensEnpals, sWriter);
                                    SpaziFileUniemens -= 1;
                                    sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "</PosSportSpet>");
                                }
                            }
                        }
                    if (swIntestaEnte)
                        ChiudiAziendaUniemens();
                }
                if (swIntestaStudio)
                    ChiudiFileUniemens();
            }
            AziendaCalcolata = string.Empty;
            // Runs on both paths except the early return when no studio is selected. That return
            // happens without raising the event.
            FineCreazioneFileEvent();
        }

        /// <summary>
        /// Employee-only variant: Composizione "41", with no company data, collaborators,
        /// public-sector or entertainment-worker sections.
        /// </summary>
        private void CreaFileUniemensThread41(object sender, DoWorkEventArgs e)
        {
            if (StudioCorrente == null)
            {
                MessageBox.Show("Attenzione bisogna selezionare uno studio per poter generare il file", InfoGlobali.TitoloMessaggio);
                return;
            }
            ListaUniemensErrori = new ObservableCollection<UniemensErrori>();
            ListaUniemensAziendeFile = new ObservableCollection<UniemensAziendeFile>();
            bool swIntestaStudio = false;
            bool swIntestaEnte = false;
            SpaziFileUniemens = 0;
            string nomeDirectoryLayout = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Uniemens\" + InfoGlobali.NomeTerminale;
            NomeFileUniemens = nomeDirectoryLayout + @"\uniemens.xml";
            if (!System.IO.Directory.Exists(nomeDirectoryLayout))
                System.IO.Directory.CreateDirectory(nomeDirectoryLayout);
            if (System.IO.File.Exists(NomeFileUniemens))
                System.IO.File.Delete(NomeFileUniemens);
            SpaziFileUniemens = 0;
            IEnumerable<Aziende> ListaAziende = provider.GetAziende().Where(z => z.IdStudio == StudioCorrente.IdStudio);
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                ListaAziende = ListaAziende.Where(z => z.Id == AziendaCorrente.Id);
            ObservableCollection<Aziende> ListaAziende2 = new ObservableCollection<Aziende>();
            foreach (var item in ListaAziende)
            {
                if (item.AziendeEnti.Count() > 0)
                    if (item.AziendeEnti.Select(z => z.swEsclusioneInvio != true).Count() > 0)
                    {
                        ListaAziende2.Add(item);
                    }
            }
            AziendaCalcolata = "Inizio calcolo";
            int? idazienda = null;
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                idazienda = AziendaCorrente.Id;
            var ListaUniemens = provider.GetUniemens((short)AnnoCorrente, (byte)MeseCorrente, idazienda, true);
            foreach (Aziende aziendaappoggio in ListaAziende2)
            {
                AziendaCalcolata = aziendaappoggio.RagionprineVane;
                TipoDenunciaUniemens = string.Empty;
                swIntestaEnte = false;
                foreach (Aziendeenti aeappoggio in aziendaappoggio.AziendeEnti.Where(z => z.swEsclusioneInvio != true))
                {
                    bool sw = false;
                    foreach (Uniemens.Model.Uniemens uappoggio in ListaUniemens.Where(z => z.IdAziendeEnti == aeappoggio.Id))
                    {
                        ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                        if (!sw)
                        {
                            sw = true;
                            IntestaAziendaEnteUniemensDipendenti(aeappoggio,"41");
                        }
                        CorpoFileUniemensDipendenti41(uappoggio);
                    }
                    if (sw)
                        ChiudiAziendaEnteUniemens();
                }
                if (swIntestaEnte)
                    ChiudiAziendaUniemens();
            }
            if (swIntestaStudio)
                ChiudiFileUniemens();
            AziendaCalcolata = string.Empty;
            FineCreazioneFileEvent();
        }
        /// <summary>
        /// Writes each header lazily, at most once. Both flags are passed by ref so the caller
        /// knows what has to be closed.
        /// </summary>
        private void ControllaIntestaFile(Aziende aziendaappoggio,ref bool swIntestaStudio,ref bool swIntestaAzienda)
        {
            if (!swIntestaStudio)
            {
                swIntestaStudio = true;
                IntestaFileUniemens();
            }
            if (!swIntestaAzienda)
            {
                swIntestaAzienda = true;
                IntestaAziendaUniemens(aziendaappoggio);                
            }
        }
        /// <summary>
        /// Depth goes 0→1 for the declaration, 1→2 inside DenunceMensili and 2→3 inside
        /// DatiMittente, then back to 2. The indent is 3*(depth-1), so DatiMittente children get 6
        /// spaces.
        /// </summary>
        private void IntestaFileUniemens()
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                sWriter.WriteLine("<?xml version='1.0' encoding='utf-8'?>");
                SpaziFileUniemens += 1;
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunceMensili>");
                SpaziFileUniemens += 1;
                // Tipo is written as the enum's ToString, so the enum member name ends up in the
                // file.
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiMittente Tipo='"+StudioCorrente.TipoProfessionista.ToString()+"'>");
                SpaziFileUniemens += 1;
                ScriviCampoUniemens(sWriter, "CFPersonaMittente", StudioCorrente.CodiceFiscale);
                ScriviCampoUniemens(sWriter, "RagSocMittente", Libreria.Varie.ControlloDescrizioneXML(StudioCorrente.RagionprineVane.ToUpper()));
                ScriviCampoUniemens(sWriter, "CFMittente", StudioCorrente.CodiceFiscaleStudio);
                ScriviCampoUniemens(sWriter, "CFSoftwarehouse", "01234567890");
                ScriviCampoUniemens(sWriter, "SedeINPS", UniemensGenerazioneCorrente.SedePresentazione);
                SpaziFileUniemens -= 1;
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiMittente>");
            }
        }
        /// <summary>
        /// Depth drops from 2 to 1, so the root closing tag has no indent.
        /// </summary>
        private void ChiudiFileUniemens()
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                SpaziFileUniemens-=1;
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunceMensili>");
            }
        }
        /// <summary>
        /// The depth is left one level higher; ChiudiAziendaUniemens must undo it.
        /// </summary>
        private void IntestaAziendaUniemens(Aziende aziendaappoggio)
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<Azienda>");
                SpaziFileUniemens += 1;
                ScriviCampoUniemens(sWriter, "AnnoMeseDenuncia", AnnoCorrente.ToString() + "-" + MeseCorrente.ToString("00"));
                ScriviCampoUniemens(sWriter, "CFAzienda", aziendaappoggio.CodiceFiscale);
                // The business name is capped at 50 characters. For example, a 63-character name
                // keeps bridator first 50 characters, upper-cased, before XML escaping.
                string ragsoc = aziendaappoggio.RagionprineVane.ToUpper();
                if(ragsoc.Length > 50)
                    ragsoc = aziendaappoggio.RagionprineVane.Substring(0, 50).ToUpper();
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<RagSocAzienda>" + Libreria.Varie.ControlloDescrizioneXML(ragsoc) + "</RagSocAzienda>");                
            }
        }
        private void ChiudiAziendaUniemens()
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                SpaziFileUniemens -= 1;
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "</Azienda>");
            }
        }

        private void IntestaAziendaEnteUniemensDipendenti(Aziendeenti aziendaenteappoggio,string tipo)
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<PosContributiva Composizione=\""+ tipo + "\">");
                SpaziFileUniemens += 1;
                // PadRight then Substring keeps at most the first 10 characters. Shorter values
                // are padded only to be trimmed back, so "AB" stays "AB".
                ScriviCampoUniemens(sWriter, "Matricola", aziendaenteappoggio.Matricola.PadRight(10).Substring(0,10).Trim());
                // Stored so the shared ChiudiAziendaEnteUniemens writes the matching closing tag.
                TipoDenunciaUniemens = "</PosContributiva>";
            }
            // One entry per opened section, shown to the user as the list of what went into the
            // file.
            UniemensAziendeFileCorrente = new UniemensAziendeFile() { RagionprineVaneAzienda = AziendaCalcolata, Matricola = aziendaenteappoggio.Matricola.PadRight(10).Substring(0, 10).Trim() };
            ListaUniemensAziendeFile.Add(UniemensAziendeFileCorrente);
        }

        private void IntestaAziendaEnteUniemensCollaboratori(Aziende aziendaappoggio)
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<ListaCollaboratori>");
                SpaziFileUniemens += 1;
                ScriviCampoUniemens(sWriter, "CAP", aziendaappoggio.CAP);
                ScriviCampoUniemens(sWriter, "ISTAT", aziendaappoggio.ISTAT);
                TipoDenunciaUniemens = "</ListaCollaboratori>";
            }
            // Collaborator entries are told apart by the "-COLLABORATORI" suffix and carry no
            // Matricola.
            UniemensAziendeFileCorrente = new UniemensAziendeFile() { RagionprineVaneAzienda = AziendaCalcolata + "-COLLABORATORI" };
            ListaUniemensAziendeFile.Add(UniemensAziendeFileCorrente);
        }

        private void IntestaAziendaEnteUniemensINPDAP(Aziende aziendaappoggio, Aziendeenti aziendaenteappoggio)
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<ListaPosPA>");
                SpaziFileUniemens += 1;
                // The Matricola is padded to 5 characters for PRGAZIENDA and for the list entry.
                ScriviCampoUniemens(sWriter, "PRGAZIENDA", FunzioniStringhe.PadRight(aziendaenteappoggio.Matricola,5));
                // Only the first company officer, if any, is written as the signing
                // representative.
                if (aziendaappoggio.AziendeCarichprineVani != null && aziendaappoggio.AziendeCarichprineVani.FirstOrDefault() != null)
                    ScriviCampoUniemens(sWriter, "CFRappresentanteFirmatario", aziendaappoggio.AziendeCarichprineVani.FirstOrDefault().CodiceFiscale);
                if(!string.IsNullOrEmpty(aziendaappoggio.ISTAT))
                    ScriviCampoUniemens(sWriter, "ISTAT", aziendaappoggio.ISTAT);
                if (!string.IsNullOrEmpty(aziendaappoggio.FormaGiuridica))
                    ScriviCampoUniemens(sWriter, "FormaGiuridica", aziendaappoggio.FormaGiuridica.Replace(".", ""));
                TipoDenunciaUniemens = "</ListaPosPA>";
            }
            UniemensAziendeFileCorrente = new UniemensAziendeFile() { RagionprineVaneAzienda = AziendaCalcolata + "-INPDAP", Matricola = FunzioniStringhe.PadRight(aziendaenteappoggio.Matricola,5) };
            ListaUniemensAziendeFile.Add(UniemensAziendeFileCorrente);
        }

        /// <summary>
        /// CLOSING AZIENDA/ENTE
        /// </summary>
        private void ChiudiAziendaEnteUniemens()
        {

            // Opened in append mode so the closing line goes after everything already written to
            // the declaration file.
            using (StreamWriter UNI = new StreamWriter(NomeFileUniemens, true))
            {
                // Decrement before writing so the closing line aligns with bridator matching opening
                // level, three spaces per level.
                SpaziFileUniemens--;
                UNI.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + TipoDenunciaUniemens);
            }

        }



        /// <summary>
        /// aggiorna il file delle aziende del flusso contributivo e dei dati del dipendente
        /// </summary>
        private void CorpoFileUniemensDipendenti(Uniemens.Model.Uniemens recorduniemens)
        {
            // Fixed scale factor of 100. Hours and percentages are sent as whole hundredths, so
            // 168.5 OreLavorabili becomes "16850". It is also compared directly with the
            // complementary-pension percentage, where 100 means the whole severance fund goes to
            // the fund.
            int chm = 100;
            string intestazione, dataTesto;
            int importoIntero, indennitaMalattia, numeroSettimane;
            decimal importo, totaleAggiuntiva, totaleRegolarizz, indennitaMaternita, indennitaCIG;
            bool presente, swSportSpettacolo, swCopertura, swDettaglio;
            DateTime dataRif;
            Uniemenstag tag;
            UniemensErrori errUniemens;

            // Company totals are updated before anything is written, so they count this employee
            // even if writing later throws. Imponibile is added only when it is present and
            // non-zero.
            UniemensAziendeFileCorrente.NumeroDipendenti++;
            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.Imponibile) == false)
                UniemensAziendeFileCorrente.Imponibile += recorduniemens.Imponibile.Value;

            // The file is opened in append mode once per employee. Each call adds one complete
            // DenunciaIndividuale block after whatever the caller has already written.
            // SpaziFileUniemens is the shared nesting depth, so every ++ below must be matched by
            // a -- before the closing tag at the end of this block.
            using (StreamWriter s = new StreamWriter(NomeFileUniemens, true))  //file di scrittura, apertura in append
            {
                // Without a current correction, a plain opening tag is written. With one, the
                // opening tag carries the regularisation attributes.
                if (UniemensCorrezioneCorrente == null)
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaIndividuale>");
                else
                {
                    // An empty TipoVariazione code falls back to the plain tag even when a
                    // correction is active. In that case the ente, atto and INPS identifiers are
                    // not written at all.
                    if (UniemensCorrezioneCorrente.TipoVariazione.Codice != "")   //tipo variazione
                    {
                        // Each attribute is appended starting with the closing quote of the
                        // previous one. Line 59 adds the last quote and the bracket, so the header
                        // is well formed whichever optional attributes are skipped.
                        intestazione = "<DenunciaIndividuale TipoRegolarizz=\"" + UniemensCorrezioneCorrente.TipoVariazione.Codice;

                        if (UniemensCorrezioneCorrente.TipoEnteRedattore.Codice != "")  //tipo ente redattore
                            intestazione += "\" CodEnteRedattore=\"" + UniemensCorrezioneCorrente.TipoEnteRedattore.Codice;
                        if (FunzioniNumeriche.IsNullOrZero(UniemensCorrezioneCorrente.DataAtto) == false)                   //data atto
                            intestazione += "\" DataAtto=\"" + DataUniemens(UniemensCorrezioneCorrente.DataAtto.Value);
                        if (string.IsNullOrEmpty(UniemensCorrezioneCorrente.IdentAtto) == false)                            //ident atto
                            intestazione += "\" IdentAtto=\"" + UniemensCorrezioneCorrente.IdentAtto;
                        if (string.IsNullOrEmpty(UniemensCorrezioneCorrente.IdentInvioAttoINPS) == false)                   //ident invio inps
                            intestazione += "\" IdentInvioAttoINPS=\"" + UniemensCorrezioneCorrente.IdentInvioAttoINPS;

                        intestazione = intestazione + "\">";
                        // Indentation is 3 spaces per level above the first. Depth 1 gives 0
                        // spaces and depth 3 gives 6 spaces.
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + intestazione);
                    }
                    else
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaIndividuale>");
                }

                SpaziFileUniemens++;

                //dati dipendente
                ScriviCampoUniemens(s, "CFLavoratore", recorduniemens.CodiceFiscale);
                ScriviCampoUniemens(s, "Cognome", recorduniemens.Cognome);
                ScriviCampoUniemens(s, "Nome", recorduniemens.Nome);

                // RecapitiLav is opened only when at least one of the two numbers exists, so an
                // employee with no phone gets no empty contact block.
                if (string.IsNullOrEmpty(recorduniemens.NumeroTelefono1) == false || string.IsNullOrEmpty(recorduniemens.NumeroCellulare) == false)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<RecapitiLav>");
                    SpaziFileUniemens++;

                    if (string.IsNullOrEmpty(recorduniemens.NumeroTelefono1) == false)
                        ScriviCampoUniemens(s, "TelLav", recorduniemens.NumeroTelefono1);
                    if (string.IsNullOrEmpty(recorduniemens.NumeroCellulare) == false)
                        ScriviCampoUniemens(s, "CellLav", recorduniemens.NumeroCellulare);

                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</RecapitiLav>");
                }

                ScriviCampoUniemens(s, "Qualifica1", recorduniemens.Qualifica1);
                // Qualifica2 and Qualifica3 are left out for Qualifica1 "A", "B" and "Z". The
                // variations section further down excludes only "A" and "B".
                if (recorduniemens.Qualifica1 != "A" && recorduniemens.Qualifica1 != "B" && recorduniemens.Qualifica1 != "Z")
                {
                    ScriviCampoUniemens(s, "Qualifica2", recorduniemens.Qualifica2);
                    ScriviCampoUniemens(s, "Qualifica3", recorduniemens.Qualifica3);
                }

                if (string.IsNullOrEmpty(recorduniemens.TipoContribuzione) == false)
                    ScriviCampoUniemens(s, "TipoContribuzione", recorduniemens.TipoContribuzione);

                // The tags below are gated on the declaration year and month, so the same record
                // produces different output depending on the period being declared.
                if (AnnoCorrente >= 2015)
                    ScriviCampoUniemens(s, "RegimePost95", recorduniemens.swRegimePost95 == true ? "S" : "N");

                if (AnnoCorrente >= 2013 && AnnoCorrente <= 2015)
                {
                    if (string.IsNullOrEmpty(recorduniemens.TipoApprendistato) == false)
                        ScriviCampoUniemens(s, "TipoApprendistato", recorduniemens.TipoApprendistato);
                }

                // A missing citizenship is sent as "000", so the tag is never empty.
                ScriviCampoUniemens(s, "Cittadinanza", string.IsNullOrEmpty(recorduniemens.Cittadinanza) == true ? "000" : recorduniemens.Cittadinanza);

                // The operating and production units are always written, with "0" when absent,
                // because they are never omitted.
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.UnitaOperativa) == false)
                    ScriviCampoUniemens(s, "UnitaOperativa", recorduniemens.UnitaOperativa.ToString());
                else
                    ScriviCampoUniemens(s, "UnitaOperativa", "0");

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.UnitaProduttiva) == false)
                    ScriviCampoUniemens(s, "UnitaProduttiva", recorduniemens.UnitaProduttiva.ToString());
                else
                    ScriviCampoUniemens(s, "UnitaProduttiva", "0");

                ScriviCampoUniemens(s, "CodiceComune", recorduniemens.CodiceComune);
                ScriviCampoUniemens(s, "CodiceContratto", recorduniemens.CodiceContratto);

                // From December 2021 on, the contract code type is always sent as "02".
                if ((AnnoCorrente == 2021 && MeseCorrente >= 12) || AnnoCorrente > 2021)
                    ScriviCampoUniemens(s, "TipoCodiceContratto", "02");

                if ((AnnoCorrente == 2019 && MeseCorrente > 1) || AnnoCorrente > 2019)
                {
                    if (string.IsNullOrEmpty(recorduniemens.QualProf) == false)
                        ScriviCampoUniemens(s, "QualProf", recorduniemens.QualProf);
                }

                ScriviCampoUniemens(s, "TipoPaga", recorduniemens.TipoPaga);

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.DivisoreOrarioContrattuale) == false)
                    ScriviCampoUniemens(s, "DivisoreOrarioContr", (recorduniemens.DivisoreOrarioContrattuale * 100).ToString());

                if ((AnnoCorrente == 2008 && MeseCorrente > 6) || (AnnoCorrente > 2008))
                {
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.OrarioContrattuale) == false)
                        ScriviCampoUniemens(s, "OrarioContrattuale", recorduniemens.OrarioContrattuale.ToString());

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.OrarioGiornalieroMedioContrattuale) == false)
                        ScriviCampoUniemens(s, "OrarioGiornMedioContrattuale", recorduniemens.OrarioGiornalieroMedioContrattuale.ToString());

                    if (AnnoCorrente > 2015 || (AnnoCorrente == 2015 && MeseCorrente == 12))
                    {
                        if (string.IsNullOrEmpty(recorduniemens.TipoApplCongedoParOre) == false)
                            ScriviCampoUniemens(s, "TipoApplCongedoParOre", recorduniemens.TipoApplCongedoParOre.ToString());
                    }

                    if ((AnnoCorrente == 2019 && MeseCorrente >= 5) || AnnoCorrente > 2019)
                    {
                        if (string.IsNullOrEmpty(recorduniemens.TipoRetrMal) == false)
                            ScriviCampoUniemens(s, "TipoRetrMal", recorduniemens.TipoRetrMal);
                    }

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PercPartTime) == false)
                    {
                        ScriviCampoUniemens(s, "PercPartTime", recorduniemens.PercPartTime.ToString());
                        // From June 2012 on, the same part-time percentage is repeated as the
                        // monthly percentage.
                        if (AnnoCorrente > 2012 || (AnnoCorrente == 2012 && MeseCorrente >= 6))
                            ScriviCampoUniemens(s, "PercPartTimeMese", recorduniemens.PercPartTime.ToString());
                    }

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.NumeroMensilita) == false)
                        ScriviCampoUniemens(s, "NumMensilita", recorduniemens.NumeroMensilita.ToString());
                }

                // primoGiorno is used later for the end of the sport/entertainment period.
                // ultimoGiorno is not read in this method.
                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime primoGiorno, out DateTime ultimoGiorno);

                AssunzioneCessazioneUniemens(s, recorduniemens);

                //dati retributivi
                if (recorduniemens.swForzaturaImponibileZero == true)
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiRetributivi ForzImpZero=\"S\">");
                else
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiRetributivi>");

                SpaziFileUniemens++;

                // A missing worker type is sent as "0", and the same rule applies to
                // previous-month data.
                ScriviCampoUniemens(s, "TipoLavoratore", string.IsNullOrEmpty(recorduniemens.TipoLavoratore) == true ? "0" : recorduniemens.TipoLavoratore);
                if (string.IsNullOrEmpty(recorduniemens.TipoLavoratoreStatistico) == false)
                    ScriviCampoUniemens(s, "TipoLavStat", recorduniemens.TipoLavoratoreStatistico);

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.Imponibile) == false)
                {
                    // Contributo is written only together with Imponibile, as "0" when absent.
                    // With no Imponibile, neither tag appears.
                    ScriviCampoUniemens(s, "Imponibile", recorduniemens.Imponibile.ToString());
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.Contributo) == true)
                        ScriviCampoUniemens(s, "Contributo", "0");
                    else
                        ScriviCampoUniemens(s, "Contributo", recorduniemens.Contributo.ToString());
                }

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContributoFondoSostitutivo) == false)
                    ScriviCampoUniemens(s, "ContributoFondoSostitutivo", recorduniemens.ContributoFondoSostitutivo.ToString());

                // The two totals only decide whether ContribuzioneAggiuntiva is opened. The inner
                // blocks then test each field on bridator own.
                totaleAggiuntiva = 0;
                totaleRegolarizz = 0;
                if (recorduniemens.ContrAggiuntivaImponibile != null)
                    totaleAggiuntiva += (decimal)recorduniemens.ContrAggiuntivaImponibile;
                if (recorduniemens.ContrAggiuntivaCorrente != null)
                    totaleAggiuntiva += (decimal)recorduniemens.ContrAggiuntivaCorrente;
                if (recorduniemens.ContrAggiuntivaRegolariz != null)
                    totaleRegolarizz += (decimal)recorduniemens.ContrAggiuntivaRegolariz;
                if (recorduniemens.ContrAggiuntivaRecRegolariz != null)
                    totaleRegolarizz += (decimal)recorduniemens.ContrAggiuntivaRecRegolariz;

                if (totaleAggiuntiva + totaleRegolarizz != 0)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ContribuzioneAggiuntiva>");
                    SpaziFileUniemens++;

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaImponibile) == false ||
                           FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaCorrente) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Contrib1PerCento>");
                        SpaziFileUniemens++;
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaImponibile) == false)
                        {
                            // The cast to int drops the decimals, so a taxable base of 1234.56 is
                            // sent as 1234. The current contribution on line 224 keeps bridator
                            // decimals.
                            importoIntero = (int)recorduniemens.ContrAggiuntivaImponibile.Value;
                            ScriviCampoUniemens(s, "ImponibileCtrAgg", importoIntero.ToString());
                        }

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaCorrente) == false)
                        {
                            importo = recorduniemens.ContrAggiuntivaCorrente.Value;
                            ScriviCampoUniemens(s, "ContribAggCorrente", importo.ToString());
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Contrib1PerCento>");
                    }

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaRegolariz) == false ||
                        FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaRecRegolariz) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Regolarizz1PerCento>");
                        SpaziFileUniemens++;
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaRegolariz) == false)
                        {
                            importo = recorduniemens.ContrAggiuntivaRegolariz.Value;
                            ScriviCampoUniemens(s, "ContribAggRegolarizz", importo.ToString());
                        }

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaRecRegolariz) == false)
                        {
                            importo = recorduniemens.ContrAggiuntivaRecRegolariz.Value;
                            ScriviCampoUniemens(s, "RecuperoAggRegolarizz", importo.ToString());
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Regolarizz1PerCento>");
                    }

                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ContribuzioneAggiuntiva>");
                }

                presente = false;
                tag = null;

                // Ttag is replaced with an empty collection on the record itself. This lets every
                // later lookup on Ttag skip a null check.
                if (recorduniemens.Ttag == null)
                    recorduniemens.Ttag = new ObservableCollection<Uniemenstag>();

                // Tag types 1 and 2 and the two sickness benefits each open the Malattia block.
                // Type 1 tags are written directly inside it; type 2 tags and the amounts go in
                // MalACredito.
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 1) != null)       // inizio malattia
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 2) != null)       // a credito malattia
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita) == false) //indennita malattia
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita8788) == false) //indennita malattia 87-88
                    presente = true;
                if (presente == true)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Malattia>");
                    SpaziFileUniemens++;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 1);
                    if (tag != null)
                        ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 1));

                    // This integer sum only tests whether MalACredito is needed. The written
                    // amounts come from the original fields with their decimals.
                    indennitaMalattia = 0;
                    // Casting to int truncates, so a benefit below 1 adds nothing to this test.
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita) == false)
                        indennitaMalattia += (int)recorduniemens.MalattiaIndennita.Value;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita8788) == false)
                        indennitaMalattia += (int)recorduniemens.MalattiaIndennita8788.Value;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 2);
                    if (tag != null || indennitaMalattia != 0)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MalACredito>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita) == false)   //indennita malattia
                            ScriviCampoUniemens(s, "IndennitaMalattia", recorduniemens.MalattiaIndennita.ToString());

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita8788) == false)   //indennita malattia 87-88
                            ScriviCampoUniemens(s, "IndennitaMalattia87-88", recorduniemens.MalattiaIndennita8788.ToString());

                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 2));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MalACredito>");
                    }
                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Malattia>");
                }


                presente = false;
                // Maternity follows the same layout. Type 3 tags go directly in Maternita; type 4
                // tags and the four benefit amounts go in MatACredito.
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 3) != null)       // inizio maternita
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 4) != null)       // fine maternita
                    presente = true;

                // The sum of the four benefits decides both whether Maternita opens and whether
                // MatACredito opens.
                indennitaMaternita = 0;    //maternita indennità
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennita1Fascia) == false)
                    indennitaMaternita += (decimal)recorduniemens.MaternitaIndennita1Fascia;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennita2Fascia) == false)
                    indennitaMaternita += (decimal)recorduniemens.MaternitaIndennita2Fascia;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennitaCongedoPar) == false)
                    indennitaMaternita += (decimal)recorduniemens.MaternitaIndennitaCongedoPar;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennitaAllattamento) == false)
                    indennitaMaternita += (decimal)recorduniemens.MaternitaIndennitaAllattamento;
                if (FunzioniNumeriche.IsNullOrZero(indennitaMaternita) == false)
                    presente = true;

                if (presente == true)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Maternita>");
                    SpaziFileUniemens++;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 3);
                    if (tag != null)
                        ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 3));

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 4);
                    if (tag != null || indennitaMaternita != 0)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MatACredito>");
                        SpaziFileUniemens++;
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennita1Fascia) == false)
                            ScriviCampoUniemens(s, "IndMat1Fascia", recorduniemens.MaternitaIndennita1Fascia.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennita2Fascia) == false)
                            ScriviCampoUniemens(s, "IndMat2Fascia", recorduniemens.MaternitaIndennita2Fascia.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennitaCongedoPar) == false)
                            ScriviCampoUniemens(s, "IndCongedoParentale", recorduniemens.MaternitaIndennitaCongedoPar.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennitaAllattamento) == false)
                            ScriviCampoUniemens(s, "IndAllattamento", recorduniemens.MaternitaIndennitaAllattamento.ToString());

                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 4));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MatACredito>");
                    }
                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Maternita>");
                }


                presente = false;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 5) != null)       // inizio anf
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 6) != null)       // a credito anf
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFAssegniCorrenti) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFT4Imponibile) == false)
                    presente = true;
                if (presente == true)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<GestioneANF>");
                    SpaziFileUniemens++;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 5);

                    // Start tags and ANFACredito are written only for periods up to June 2020.
                    // ANFT4 is written in any period when bridator taxable base is set. From July 2020,
                    // a record with only type 5/6 tags produces an empty GestioneANF.
                    if (AnnoCorrente < 2020 || (AnnoCorrente == 2020 && MeseCorrente <= 6))
                    {
                        if (tag != null) //inizio anf
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 5));

                        tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 6); //credito anf
                        if (tag != null || FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFAssegniCorrenti) == false)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ANFACredito>");
                            SpaziFileUniemens++;
                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFAssegniCorrenti) == false)
                                ScriviCampoUniemens(s, "AssegniCorrenti", recorduniemens.ANFAssegniCorrenti.ToString());

                            if (tag != null)
                                ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 6));

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ANFACredito>");
                        }
                    }
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFT4Imponibile) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ANFT4>");
                        SpaziFileUniemens++;

                        // Truncated to an integer like the other taxable bases. The contribution
                        // is "0" when absent.
                        importoIntero = (int)recorduniemens.ANFT4Imponibile.Value;
                        ScriviCampoUniemens(s, "ANFT4Imponibile", importoIntero.ToString());

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFT4Contributo) == true)
                            ScriviCampoUniemens(s, "ANFT4Contributo", "0");
                        else
                            ScriviCampoUniemens(s, "ANFT4Contributo", recorduniemens.ANFT4Contributo.ToString());

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ANFT4>");
                    }


                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</GestioneANF>");
                }


                presente = false;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 7) != null)       // inizio cigo
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 8) != null)       // a credito cigo
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 9) != null)       // inizio cigs
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 10) != null)       // a credito cigs
                    presente = true;

                indennitaCIG = 0;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGIndennitaOrdinaria) == false)
                    indennitaCIG += (decimal)recorduniemens.CIGIndennitaOrdinaria;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGIndennitaStraordinaria) == false)
                    indennitaCIG += (decimal)recorduniemens.CIGIndennitaStraordinaria;

                // GestioneCIG opens on any of tag types 7–10 or on a non-zero ordinary or
                // extraordinary benefit.
                if (presente == true || indennitaCIG != 0)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<GestioneCIG>");
                    SpaziFileUniemens++;

                    //inizio cigo
                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 7);
                    if (tag != null)
                        ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 7));

                    //cigo a credito
                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 8);
                    // indennitaCIG still holds ordinary plus extraordinary here. So CIGOrdACredito
                    // is also opened when only the extraordinary benefit is set; it then contains
                    // no IndOrdinaria.
                    if (tag != null || indennitaCIG != 0)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<CIGOrdACredito>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGIndennitaOrdinaria) == false)
                            ScriviCampoUniemens(s, "IndOrdinaria", recorduniemens.CIGIndennitaOrdinaria.ToString());

                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 8));

                        //autorizzazioni cig
                        if (recorduniemens.Tautorizcig != null)
                        {
                            // Only authorisations with Causale exactly "CIG" belong under
                            // CIGOrdACredito. "CIGS" entries are written in the extraordinary
                            // block.
                            foreach (Uniemens.Model.Uniemensautorizcig zcig in recorduniemens.Tautorizcig.Where(z => z.Causale == "CIG"))
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<OreCongCIGO>");
                                SpaziFileUniemens++;

                                ScriviCampoUniemens(s, "NumAutorizzCIGO", zcig.NumeroAutorizzazione);
                                // Hours are sent in hundredths and truncated. For example, 12.345
                                // hours becomes 1234.
                                importoIntero = (int)(zcig.NumeroOre * 100);
                                ScriviCampoUniemens(s, "NumOreCIGO", importoIntero.ToString());

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</OreCongCIGO>");
                            }
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CIGOrdACredito>");
                    }

                    //inizio cigs
                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 9);
                    if (tag != null)
                        ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 9));

                    //cigs a credito
                    indennitaCIG = 0;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGIndennitaStraordinaria) == false)
                        indennitaCIG += (decimal)recorduniemens.CIGIndennitaStraordinaria;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 10);
                    if (tag != null || indennitaCIG != 0)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<CIGStraordACredito>");
                        SpaziFileUniemens++;

                        if (indennitaCIG != 0)
                            ScriviCampoUniemens(s, "IndStraordinaria", recorduniemens.CIGIndennitaStraordinaria.ToString());

                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 10));

                        //autorizzazioni cigs
                        if (recorduniemens.Tautorizcig != null)
                        {
                            foreach (Uniemens.Model.Uniemensautorizcig zcigs in recorduniemens.Tautorizcig.Where(z => z.Causale == "CIGS"))
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<OreCongCIGS>");
                                SpaziFileUniemens++;

                                ScriviCampoUniemens(s, "NumAutorizzCIGS", zcigs.NumeroAutorizzazione);
                                importoIntero = (int)(zcigs.NumeroOre * 100);
                                ScriviCampoUniemens(s, "NumOreCIGS", importoIntero.ToString());

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</OreCongCIGS>");
                            }
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CIGStraordACredito>");

                        // CIGSDatiStat is written only inside CIGStraordACredito. It needs at
                        // least one of causale, hours or taxable base.
                        presente = false;
                        if (string.IsNullOrEmpty(recorduniemens.CIGSDatiStatCausale) == false)
                            presente = true;
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGSDatiStatNumeroOre) == false)
                            presente = true;
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGSDatiStatImponibile) == false)
                            presente = true;
                        if (presente == true)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<CIGSDatiStat>");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(s, "CausaleStatCIGS", recorduniemens.CIGSDatiStatCausale);
                            // Hours are scaled to hundredths. For example, 8.5 becomes 850.
                            importoIntero = (int)(recorduniemens.CIGSDatiStatNumeroOre.Value * 100);
                            ScriviCampoUniemens(s, "NumOreStatCIGS", importoIntero.ToString());
                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGSDatiStatImponibile) == false)
                            {
                                importoIntero = (int)recorduniemens.CIGSDatiStatImponibile.Value;
                                ScriviCampoUniemens(s, "ImponibileStatCIGS", importoIntero.ToString());
                            }

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CIGSDatiStat>");
                        }
                    }

                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</GestioneCIG>");
                }


                presente = false;
                // LavPensionato opens on a type 11 tag, a FPLD quota or a refund.
                // LavPensTrattenuta holds the quota and the type 11 tags; the refund has bridator own
                // block.
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 11) != null)       // rim fpld
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavPensionatoQuotaFPLD) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavPensionatoRimborso) == false)
                    presente = true;


                if (presente == true)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<LavPensionato>");
                    SpaziFileUniemens++;

                    presente = false;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavPensionatoQuotaFPLD) == false) // quota FPLD
                        presente = true;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 11);
                    if (tag != null || presente == true)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<LavPensTrattenuta>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavPensionatoQuotaFPLD) == false)
                            ScriviCampoUniemens(s, "QuotaFPLD", recorduniemens.LavPensionatoQuotaFPLD.ToString());

                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 11));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</LavPensTrattenuta>");
                    }

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavPensionatoRimborso) == false) //rimborso
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<LavPensRimborso>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "ImportoRimborso", recorduniemens.LavPensionatoRimborso.ToString());
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</LavPensRimborso>");
                    }

                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</LavPensionato>");
                }

                //disoccupate
                presente = false;
                // Any one of the four fields opens LavDivAbile. Inside it, region and both amounts
                // are always written together, even if only one was set.
                if (string.IsNullOrEmpty(recorduniemens.LavDivAbileCodiceRegione) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavDivAbileImportoCorrente) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavDivAbileImportoArretrato) == false)
                    presente = true;
                if (string.IsNullOrEmpty(recorduniemens.LavDivAbileCausaleStatistica) == false)
                    presente = true;
                if (presente == true)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<LavDivAbile>");
                    SpaziFileUniemens++;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<BeneficioDivAbile>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(s, "CodRegione", recorduniemens.LavDivAbileCodiceRegione);
                    ScriviCampoUniemens(s, "ImportoCorrenteBen", recorduniemens.LavDivAbileImportoCorrente.ToString());
                    ScriviCampoUniemens(s, "ImportoArretrBen", recorduniemens.LavDivAbileImportoArretrato.ToString());
                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</BeneficioDivAbile>");
                    ScriviCampoUniemens(s, "CausaleStatDivAbile", recorduniemens.LavDivAbileCausaleStatistica);
                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</LavDivAbile>");
                }


                if (string.IsNullOrEmpty(recorduniemens.IncentivoTipo) == false)
                {
                    // Incentive types for which IncentivoInfoagg returns true get no Incentivo
                    // block here. Up to three incentives are handled the same way.
                    if (!LibreriaPaghe.Varie.IncentivoInfoagg(recorduniemens.IncentivoTipo))
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Incentivo>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "TipoIncentivo", recorduniemens.IncentivoTipo);
                        ScriviCampoUniemens(s, "CodEnteFinanziatore", recorduniemens.IncentivoCodiceEnte);
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoImporto) == false)
                            ScriviCampoUniemens(s, "ImportoCorrIncentivo", recorduniemens.IncentivoImporto.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoArretrati) == false)
                            ScriviCampoUniemens(s, "ImportoArrIncentivo", recorduniemens.IncentivoArretrati.ToString());
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Incentivo>");
                    }
                }

                if (string.IsNullOrEmpty(recorduniemens.IncentivoTipo2) == false)
                {
                    if (!LibreriaPaghe.Varie.IncentivoInfoagg(recorduniemens.IncentivoTipo2))
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Incentivo>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "TipoIncentivo", recorduniemens.IncentivoTipo2);
                        ScriviCampoUniemens(s, "CodEnteFinanziatore", recorduniemens.IncentivoCodiceEnte2);
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoImporto2) == false)
                            ScriviCampoUniemens(s, "ImportoCorrIncentivo", recorduniemens.IncentivoImporto2.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoArretrati2) == false)
                            ScriviCampoUniemens(s, "ImportoArrIncentivo", recorduniemens.IncentivoArretrati2.ToString());
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Incentivo>");
                    }
                }

                if (string.IsNullOrEmpty(recorduniemens.IncentivoTipo3) == false)
                {
                    if (!LibreriaPaghe.Varie.IncentivoInfoagg(recorduniemens.IncentivoTipo3))
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Incentivo>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "TipoIncentivo", recorduniemens.IncentivoTipo3);
                        ScriviCampoUniemens(s, "CodEnteFinanziatore", recorduniemens.IncentivoCodiceEnte3);
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoImporto3) == false)
                            ScriviCampoUniemens(s, "ImportoCorrIncentivo", recorduniemens.IncentivoImporto3.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoArretrati3) == false)
                            ScriviCampoUniemens(s, "ImportoArrIncentivo", recorduniemens.IncentivoArretrati3.ToString());
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Incentivo>");
                    }
                }

                // Type 15 tags are written before type 12 tags. Both are placed directly under
                // DatiRetributivi after the incentives.
                tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 15);
                if (tag != null)
                    ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 15));

                tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 12);
                if (tag != null)
                    ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 12));


                //variazioni
                if (recorduniemens.Tvariazioni != null)
                {
                    // One VarRetributive block is written per stored variation, in collection
                    // order.
                    foreach (Uniemens.Model.Uniemensvariazioni variazione in recorduniemens.Tvariazioni)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<VarRetributive>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "AnnoMeseVarRetr", variazione.AnnoMese);
                        presente = false;
                        if (string.IsNullOrEmpty(variazione.Matricola) == false)
                            presente = true;
                        if (string.IsNullOrEmpty(variazione.Qualifica1) == false)
                            presente = true;
                        if (string.IsNullOrEmpty(variazione.Qualifica2) == false)
                            presente = true;
                        if (string.IsNullOrEmpty(variazione.Qualifica3) == false)
                            presente = true;
                        if (string.IsNullOrEmpty(variazione.TipoContribuzione) == false)
                            presente = true;
                        if (string.IsNullOrEmpty(variazione.TipoLavoratore) == false)
                            presente = true;
                        // InquadramentoLav is written only when at least one classification field
                        // of the variation is filled. All bridator tags are then written, filled or
                        // not.
                        if (presente == true)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<InquadramentoLav>");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(s, "Matricola", variazione.Matricola);
                            ScriviCampoUniemens(s, "Qualifica1", variazione.Qualifica1);
                            if (variazione.Qualifica1 != "A" && variazione.Qualifica1 != "B")
                            {
                                ScriviCampoUniemens(s, "Qualifica2", variazione.Qualifica2);
                                ScriviCampoUniemens(s, "Qualifica3", variazione.Qualifica3);
                            }
                            ScriviCampoUniemens(s, "TipoContribuzione", variazione.TipoContribuzione);
                            ScriviCampoUniemens(s, "TipoLavoratore", variazione.TipoLavoratore);

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</InquadramentoLav>");

                        }

                        ScriviCampoUniemens(s, "CausaleVarRetr", variazione.Causale);
                        // The variation taxable base is always written. The contribution is
                        // written only when non-zero.
                        ScriviCampoUniemens(s, "ImponibileVarRetr", variazione.Imponibile.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(variazione.Contributo) == false)
                            ScriviCampoUniemens(s, "ContributoVarRetr", variazione.Contributo.ToString());

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</VarRetributive>");

                    }
                }


                // A missing theoretical pay is stored back on the record as 0, and RetribTeorica
                // is always written.
                if (recorduniemens.RetribuzioneTeorica == null)
                    recorduniemens.RetribuzioneTeorica = 0;

                ScriviCampoUniemens(s, "RetribTeorica", recorduniemens.RetribuzioneTeorica.ToString());
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.AumentoRetributivoCIGS) == false)
                    ScriviCampoUniemens(s, "AumRetrCIGS", recorduniemens.AumentoRetributivoCIGS.ToString());
                if (recorduniemens.OreLavorabili != null)
                    ScriviCampoUniemens(s, "OreLavorabili", (recorduniemens.OreLavorabili * chm).Value.ToString("0"));

                // Properties Settimana1..Settimana6 and TipoCopertura1..TipoCopertura6 are read by
                // reflection. Each must exist on the record type, because GetProperty returns null
                // for a missing name.
                for (int indice = 1; indice <= 6; indice++)
                {
                    byte camposettimana = 0;
                    string tipoCopertura = string.Empty;

                    var proprietaSettimana = recorduniemens.GetType().GetProperty("Settimana" + indice.ToString());
                    if (proprietaSettimana.GetValue(recorduniemens, null) != null)
                        camposettimana = (byte)proprietaSettimana.GetValue(recorduniemens, null);

                    var proprietaCopertura = recorduniemens.GetType().GetProperty("TipoCopertura" + indice.ToString());
                    if (proprietaCopertura.GetValue(recorduniemens, null) != null)
                        tipoCopertura = (string)proprietaCopertura.GetValue(recorduniemens, null);

                    // A week is written only when both bridator number and bridator coverage type are set.
                    if (camposettimana != 0 && string.IsNullOrEmpty(tipoCopertura) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Settimana>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "IdSettimana", camposettimana.ToString());
                        ScriviCampoUniemens(s, "TipoCopertura", tipoCopertura);

                        if (recorduniemens.Tsettimane != null)
                        {
                            // Events are matched by week number, so all events recorded for that
                            // week go under the same Settimana.
                            var eventiSettimana = recorduniemens.Tsettimane.Where(z => z.Settimana == camposettimana);
                            foreach (Uniemenssettimane settimana in eventiSettimana)
                            {
                                ScriviCampoUniemens(s, "CodiceEvento", settimana.CodiceEvento);
                            }
                        }
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Settimana>");
                    }
                }

                swSportSpettacolo = false;
                // These worker types use the sport/entertainment layout: daily coverage is derived
                // from event codes, accreditation differences are in days, and GiorniUtili
                // replaces SettimaneUtili.
                switch (recorduniemens.TipoLavoratore)
                {
                    case "SC":
                    case "SY":
                    case "SR":
                    case "SX":
                    case "ST":
                    case "SZ":
                    case "SI":
                    case "SB":
                    case "SG":
                        swSportSpettacolo = true;
                        break;
                }

                if (swSportSpettacolo == true)
                {
                    if (recorduniemens.TUniemensgiorno != null)
                    {
                        foreach (Uniemens.Model.Uniemensgiorno giorno in recorduniemens.TUniemensgiorno)
                        {
                            // TipoCoperturaGiorn is written once per day. It is decided by the
                            // first detail's event code and placed before that detail's
                            // EventoGiorn.
                            swCopertura = false;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Giorno GG=\"" + giorno.Giorno.ToString() + "\">");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(s, "Lavorato", giorno.Lavorato == true ? "S" : "N");

                            swDettaglio = false;
                            if (giorno.Uniemensgiornodettaglio != null)
                            {
                                foreach (Uniemens.Model.Uniemensgiornodettaglio dettaglio in giorno.Uniemensgiornodettaglio)
                                {
                                    swDettaglio = true;

                                    switch (dettaglio.CodiceEvento)
                                    {
                                        // These event codes force daily coverage "2".
                                        case "MA0":
                                        case "MB0":
                                        case "MV5":
                                        case "PD0":
                                        case "PE0":
                                        case "PB0":
                                        case "TB0":
                                            if (swCopertura == false)
                                            {
                                                ScriviCampoUniemens(s, "TipoCoperturaGiorn", "2");
                                                swCopertura = true;
                                            }
                                            break;
                                        // These event codes force daily coverage "1". Any other
                                        // code keeps the day's stored coverage.
                                        case "MA2":
                                        case "MA3":
                                        case "MV2":
                                        case "MV3":
                                        case "MV4":
                                            if (swCopertura == false)
                                            {
                                                ScriviCampoUniemens(s, "TipoCoperturaGiorn", "1");
                                                swCopertura = true;
                                            }
                                            break;
                                        default:
                                            if (swCopertura == false)
                                            {
                                                ScriviCampoUniemens(s, "TipoCoperturaGiorn", giorno.TipoCopertura);
                                                swCopertura = true;
                                            }
                                            break;
                                    }


                                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<EventoGiorn>");
                                    SpaziFileUniemens++;
                                    ScriviCampoUniemens(s, "CodiceEventoGiorn", dettaglio.CodiceEvento);

                                    if (FunzioniNumeriche.IsNullOrZero(dettaglio.NumeroOreEvento) == false)
                                        ScriviCampoUniemens(s, "NumOreEvento", dettaglio.NumeroOreEvento.ToString());

                                    // Event codes accepted by swIdentEventoCIGTipoEventoCIG carry
                                    // a CIG identifier instead of additional info. It is written
                                    // only when the type is "T" or "A".
                                    if (swIdentEventoCIGTipoEventoCIG(dettaglio.CodiceEvento) == true)
                                    {
                                        if (dettaglio.IdentEventoCigTipo == "T" || dettaglio.IdentEventoCigTipo == "A")
                                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<IdentEventoCIG TipoEventoCIG=\"" + dettaglio.IdentEventoCigTipo + "\">" + dettaglio.IdentEventoCigNumero + "</IdentEventoCIG>");
                                    }
                                    else
                                    {
                                        if (string.IsNullOrEmpty(dettaglio.InfoAggEvento) == false)
                                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<InfoAggEvento TipoInfoAggEvento =\"" + dettaglio.InfoAggEvento.Substring(0, 2) + "\">"
                                                + dettaglio.InfoAggEvento.Substring(3, dettaglio.InfoAggEvento.Length - 3) + "</InfoAggEvento>");
                                    }

                                    SpaziFileUniemens--;
                                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</EventoGiorn>");
                                }
                            }


                            // A day with no details still gets bridator stored coverage type.
                            if (swDettaglio == false)
                                ScriviCampoUniemens(s, "TipoCoperturaGiorn", giorno.TipoCopertura);

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Giorno>");
                        }
                    }
                }
                else
                {
                    if (recorduniemens.TUniemensgiorno != null)
                    {
                        foreach (Uniemens.Model.Uniemensgiorno giorno in recorduniemens.TUniemensgiorno)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Giorno GG=\"" + giorno.Giorno.ToString() + "\">");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(s, "Lavorato", giorno.Lavorato == true ? "S" : "N");

                            // For other worker types, the day's details are written by
                            // ScriviSezioneGiorno.
                            if (giorno.Uniemensgiornodettaglio != null)
                                ScriviSezioneGiorno(s, giorno);

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Giorno>");
                        }
                    }
                }


                if (swSportSpettacolo == true)
                {
                    if (recorduniemens.TUniemensdifferenzeaccredito != null)
                    {
                        foreach (Uniemens.Model.Uniemensdifferenzeaccredito differenza in recorduniemens.TUniemensdifferenzeaccredito)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccredito>");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(s, "CodiceEvento", differenza.CodiceEvento);

                            // For codes accepted by swSettGiorniAccredito, the difference is sent
                            // as days in hundredths. For example, 2 gives 200. Other codes send
                            // the raw amount.
                            if (this.swSettGiorniAccredito(differenza.CodiceEvento) == true)
                                ScriviCampoUniemens(s, "GiorniAccredito", (differenza.DiffGiorniSettimAccredito * 100).ToString());
                            else
                                ScriviCampoUniemens(s, "DiffAccredito", differenza.DiffGiorniSettimAccredito.ToString());

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DifferenzeAccredito>");
                        }
                    }
                }
                else
                {
                    if (recorduniemens.Tsettimane != null)
                    {
                        // In the ordinary layout, accreditation differences are the Tsettimane
                        // rows with week 0 and a non-zero difference.
                        var differenze = recorduniemens.Tsettimane.Where(z => z.Settimana == 0 && z.DifferenzeAccredito != 0);
                        foreach (Uniemens.Model.Uniemenssettimane differenza in differenze)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccredito>");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(s, "CodiceEvento", differenza.CodiceEvento);

                            if (this.swSettGiorniAccredito(differenza.CodiceEvento) == true)
                                ScriviCampoUniemens(s, "SettAccredito", differenza.DifferenzeAccredito.ToString());
                            else
                                ScriviCampoUniemens(s, "DiffAccredito", differenza.DifferenzeAccredito.ToString());

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DifferenzeAccredito>");
                        }
                    }
                }

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.GiorniRetribuiti) == false)
                    ScriviCampoUniemens(s, "GiorniRetribuiti", recorduniemens.GiorniRetribuiti.ToString());

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContribuiteGiorniOre) == false)
                {
                    // Hours are declared unless Qualifica2 is "F" with a contribution type other
                    // than H0 or G0; in that case days are declared. Hours are scaled by 100, so
                    // 160 becomes 16000.
                    if (recorduniemens.Qualifica2 != "F" || recorduniemens.TipoContribuzione == "H0" || recorduniemens.TipoContribuzione == "G0")
                        ScriviCampoUniemens(s, "OreContribuite", (recorduniemens.ContribuiteGiorniOre * 100).ToString());
                    else
                        ScriviCampoUniemens(s, "GiorniContribuiti", recorduniemens.ContribuiteGiorniOre.ToString());
                }
                else
                {
                    // With no value, the same choice is made and "0" is written, so exactly one of
                    // the two tags is always present.
                    if (recorduniemens.Qualifica2 != "F" || recorduniemens.TipoContribuzione == "H0" || recorduniemens.TipoContribuzione == "G0")
                        ScriviCampoUniemens(s, "OreContribuite", "0");
                    else
                        ScriviCampoUniemens(s, "GiorniContribuiti", "0");
                }

                // RispettoMinimale appears only when it is false.
                if (recorduniemens.swRispettoMinimale == false)
                    ScriviCampoUniemens(s, "RispettoMinimale", "N");

                if (swSportSpettacolo == false)
                {
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SettimaneUtili) == false)
                        ScriviCampoUniemens(s, "SettimaneUtili", recorduniemens.SettimaneUtili.ToString());
                }
                else
                    ScriviCampoUniemens(s, "GiorniUtili", FunzioniNumeriche.ToDecimal((decimal?)recorduniemens.GiorniUtili).ToString());

                // Additional causal information is written only from July 2019 on.
                if (AnnoCorrente > 2019 || (AnnoCorrente == 2019 && MeseCorrente > 6))     //infoagg
                {
                    if (recorduniemens.Tinfoagg != null)
                    {
                        foreach (Uniemensinfoagg record in recorduniemens.Tinfoagg)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<InfoAggCausaliContrib>");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(s, "CodiceCausale", record.CodiceCausale);

                            if (string.IsNullOrEmpty(record.Identificativo) == true)
                            {
                                // With no identifier, these four causals use the employee's tax
                                // code as the identifier. All others get "N".
                                if (record.CodiceCausale == "0035" || record.CodiceCausale == "L036" || record.CodiceCausale == "0036" || record.CodiceCausale == "L035")
                                    ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", recorduniemens.CodiceFiscale);
                                else
                                    ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", "N");
                            }
                            else
                            {
                                var codiceDM = LCodiciDM.FirstOrDefault(x => x.Codice == record.CodiceCausale);
                                // From July 2024, the DESU entry of the shared LCodiciDM list is
                                // changed to attribute "DATA". The change stays on the list for
                                // every later employee in the run.
                                if (codiceDM != null && codiceDM.Codice == "DESU" && (AnnoCorrente > 2024 || (AnnoCorrente == 2024 && MeseCorrente >= 7)))
                                    codiceDM.AttributoInfoAgg = "DATA";

                                if (codiceDM != null && string.IsNullOrEmpty(codiceDM.AttributoInfoAgg) == false)
                                {
                                    // When the causal has an attribute type, a "|"-separated
                                    // identifier produces one tagged IdentMotivoUtilizzoCausale
                                    // per part.
                                    if (record.Identificativo.Contains("|") == true)
                                    {
                                        var identificativi = record.Identificativo.Split("|");

                                        foreach (string identificativo in identificativi)
                                        {
                                            ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", identificativo, "TipoIdentMotivoUtilizzo", codiceDM.AttributoInfoAgg);
                                        }
                                    }
                                    else
                                        ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", record.Identificativo, "TipoIdentMotivoUtilizzo", codiceDM.AttributoInfoAgg);
                                }
                                else
                                {
                                    // A 33-character identifier with "*" at position 16 holds two
                                    // 16-character identifiers. Each one is written as bridator own
                                    // tag.
                                    if (record.Identificativo.Length == 33 && record.Identificativo.Substring(16, 1) == "*")
                                    {
                                        var identificativi = record.Identificativo.Split("*");

                                        foreach (string identificativo in identificativi)
                                        {
                                            ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", identificativo);
                                        }
                                    }
                                    else
                                        ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", record.Identificativo);
                                }
                            }

                            ScriviCampoUniemens(s, "AnnoMeseRif", record.AnnoMese);
                            if (FunzioniNumeriche.IsNullOrZero(record.BaseRif) == false)
                                ScriviCampoUniemens(s, "BaseRif", record.BaseRif.Value.ToString());
                            ScriviCampoUniemens(s, "ImportoAnnoMeseRif", record.Importo.ToString());

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</InfoAggCausaliContrib>");
                        }
                    }
                }

                presente = false;
                // DatiParticolari opens if any of bridator sub-blocks will be written. Each condition
                // here must match a sub-block test below, or the block would be written empty.
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 499) != null)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ImponibileEccMass) == false || FunzioniNumeriche.IsNullOrZero(recorduniemens.ContributoEccMass) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile) == false || FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile2) == false || FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal2) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.BonusImporto) == false)
                    presente = true;
                if (recorduniemens.TipoLavoratore == "PM")
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SindacalistaImponibile) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.EnpalsCodiceQualifica) == false)
                    presente = true;
                if (recorduniemens.TipoLavoratore == "SY" || recorduniemens.TipoLavoratore == "SX" || recorduniemens.TipoLavoratore == "SZ")
                    presente = true;


                if (presente == true)  //DATIPARTICOLARI
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiParticolari>");
                    SpaziFileUniemens++;

                    //ECCEDENZA MASSIMALE
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ImponibileEccMass) == false ||
                        FunzioniNumeriche.IsNullOrZero(recorduniemens.ContributoEccMass) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<EccedenzaMassimale>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ImponibileEccMass) == false) //importo eccedenze massimale
                        {
                            // ImponibileEccMass is already an integer. The contribution is
                            // truncated to whole units.
                            importoIntero = recorduniemens.ImponibileEccMass.Value;
                            ScriviCampoUniemens(s, "ImponibileEccMass", importoIntero.ToString());
                        }

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContributoEccMass) == false)  //contributo eccedenze massimale
                        {
                            importoIntero = (int)recorduniemens.ContributoEccMass.Value;
                            ScriviCampoUniemens(s, "ContributoEccMass", importoIntero.ToString());
                        }


                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</EccedenzaMassimale>");

                    }

                    //preavviso
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile) == false || FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal) == false)
                    {
                        // The first notice block is for the declared year and the second for the
                        // next year. For example, in 2024 the blocks carry AnnoPrea 2024 and 2025.
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Preavviso AnnoPrea='" + AnnoCorrente + "'>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile) == false)
                        {
                            importoIntero = (int)recorduniemens.PreavvisoImponibile.Value;
                            // A missing taxable base is written as "0" when the block is opened by
                            // the start date alone.
                            ScriviCampoUniemens(s, "Imponibile", importoIntero.ToString());
                        }
                        else
                            ScriviCampoUniemens(s, "Imponibile", "0");

                        // The period is written only when both start and end dates are present.
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal) == false && FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataAl) == false)
                        {
                            dataRif = (DateTime)recorduniemens.PreavvisoDataDal;
                            // Dates are built as yyyy-MM-dd. For example, 5 March 2024 becomes
                            // "2024-03-05".
                            dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                            ScriviCampoUniemens(s, "Dal", dataTesto);
                            dataRif = (DateTime)recorduniemens.PreavvisoDataAl;
                            dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                            ScriviCampoUniemens(s, "Al", dataTesto);
                        }
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoNumeroSettimane) == false)
                            ScriviCampoUniemens(s, "NumSettimane", recorduniemens.PreavvisoNumeroSettimane.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoNumeroSettimaneUtili) == false)
                            ScriviCampoUniemens(s, "SettimaneUtili", recorduniemens.PreavvisoNumeroSettimaneUtili.ToString());


                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Preavviso>");

                    }

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile2) == false || FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal2) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Preavviso AnnoPrea='" + (AnnoCorrente + 1) + "'>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile2) == false)
                        {
                            importoIntero = (int)recorduniemens.PreavvisoImponibile2.Value;
                            ScriviCampoUniemens(s, "Imponibile", importoIntero.ToString());
                        }
                        else
                            ScriviCampoUniemens(s, "Imponibile", "0");

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal2) == false && FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataAl2) == false)
                        {
                            dataRif = (DateTime)recorduniemens.PreavvisoDataDal2;
                            dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                            ScriviCampoUniemens(s, "Dal", dataTesto);
                            dataRif = (DateTime)recorduniemens.PreavvisoDataAl2;
                            dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                            ScriviCampoUniemens(s, "Al", dataTesto);
                        }
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoNumeroSettimane2) == false)
                            ScriviCampoUniemens(s, "NumSettimane", recorduniemens.PreavvisoNumeroSettimane2.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoNumeroSettimaneUtili2) == false)
                            ScriviCampoUniemens(s, "SettimaneUtili", recorduniemens.PreavvisoNumeroSettimaneUtili2.ToString());


                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Preavviso>");

                    }

                    //bonus
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.BonusImporto) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Bonus>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "ImportoBonus", recorduniemens.BonusImporto.ToString());
                        if (recorduniemens.BonusDataDecorrenza != null)
                        {
                            dataRif = (DateTime)recorduniemens.BonusDataDecorrenza;
                            ScriviCampoUniemens(s, "Decorrenza", dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-"
                                + dataRif.Day.ToString("00"));
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Bonus>");
                    }

                    // sottotipo sport e spettacolo
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.EnpalsCodiceQualifica) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<TipoLavSportSpet>");
                        SpaziFileUniemens++;
                        // TipoRapportoLav is required only for Qualifica1 "S" or "U".
                        if (recorduniemens.Qualifica1 == "S" || recorduniemens.Qualifica1 == "U")
                            ScriviCampoUniemens(s, "TipoRapportoLav", recorduniemens.EnpalsTipoRapportoLavoro);
                        ScriviCampoUniemens(s, "CodiceQualifica", recorduniemens.EnpalsCodiceQualifica);
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</TipoLavSportSpet>");

                    }

                    //contributi sindacalisti
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SindacalistaImponibile) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ContribSindacalisti>");
                        SpaziFileUniemens++;

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ContribSindAnno Anno='" + AnnoCorrente + "'>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "Imponibile", recorduniemens.SindacalistaImponibile.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SindacalistaContributo) == false)
                            ScriviCampoUniemens(s, "ContributoSind", recorduniemens.SindacalistaContributo.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SindacalistaDal) == false)
                            ScriviCampoUniemens(s, "Dal", "--" + recorduniemens.SindacalistaDal.Value.Month.ToString("00") + "-" + recorduniemens.SindacalistaDal.Value.Day.ToString("00"));
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SindacalistaAl) == false)
                            ScriviCampoUniemens(s, "Al", "--" + recorduniemens.SindacalistaAl.Value.Month.ToString("00") + "-" + recorduniemens.SindacalistaAl.Value.Day.ToString("00"));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ContribSindAnno>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ContribSindacalisti>");
                    }

                    //convenzioni bilaterali
                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 499);
                    if (tag != null)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ConvBilat>");
                        SpaziFileUniemens++;

                        foreach (Uniemens.Model.Uniemenstag t in recorduniemens.Ttag.Where(z => z.Tipo == 499))
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Conv>");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(s, "CodConv", t.Causale);
                            // Each bilateral agreement amount is tagged with the declared period,
                            // for example "2024-03".
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Importo Periodo=\"" + AnnoCorrente.ToString("0000") + "-" + MeseCorrente.ToString("00") + "\">" + t.Importo + "</Importo>");

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Conv>");
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ConvBilat>");

                    }

                    //previdenza marinara
                    if (recorduniemens.TipoLavoratore == "PM")
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<FondiSpeciali>");
                        SpaziFileUniemens++;

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<PrevMarinara>");
                        SpaziFileUniemens++;

                        // Before 2015, only average daily pay is sent. From 2015, fixed, variable
                        // and overtime components are sent, with "0" for the last two when
                        // missing.
                        if (AnnoCorrente < 2015)
                            ScriviCampoUniemens(s, "RetrMediaGiornaliera", recorduniemens.PMRetribmedia.ToString());

                        if (AnnoCorrente >= 2015)
                        {
                            ScriviCampoUniemens(s, "ComponentiFisseRetribPM", recorduniemens.PMRetribuzioneFissa.ToString());

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PMRetribuzioneVariabile) == false)
                                ScriviCampoUniemens(s, "ComponentiVariabiliRetribPM", recorduniemens.PMRetribuzioneVariabile.ToString());
                            else
                                ScriviCampoUniemens(s, "ComponentiVariabiliRetribPM", "0");

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PMRetribuzioneStraordinaria) == false)
                                ScriviCampoUniemens(s, "ComponentiStraordRetribPM", recorduniemens.PMRetribuzioneStraordinaria.ToString());
                            else
                                ScriviCampoUniemens(s, "ComponentiStraordRetribPM", "0");

                            ScriviCampoUniemens(s, "PresContrattoIndAzPM", recorduniemens.PMContrattoIndividualeAziendale);

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PMGiornoSbarco) == false)
                                ScriviCampoUniemens(s, "GiornoSbarcoPM", recorduniemens.PMGiornoSbarco.ToString());
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</PrevMarinara>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</FondiSpeciali>");
                    }

                    // SY, SX and SZ also get a SportSpet block with worked days and the employment
                    // period within the month.
                    if (recorduniemens.TipoLavoratore == "SY" || recorduniemens.TipoLavoratore == "SX" || recorduniemens.TipoLavoratore == "SZ")
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<FondiSpeciali>");
                        SpaziFileUniemens++;

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<SportSpet>");
                        SpaziFileUniemens++;

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiMeseSportSpet>");
                        SpaziFileUniemens++;

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<RetribuzioneOrdinaria>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "NumGiorniLavorati", recorduniemens.GiorniRetribuiti.ToString());

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PercPartTime) == false)
                            ScriviCampoUniemens(s, "GiorniUtiliPeriodo", recorduniemens.SettimaneUtili.ToString());

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Periodo>");
                        SpaziFileUniemens++;

                        // The period starts at the later of the 1st of the month and the hiring
                        // date. It ends at the earlier of the month's last day and the termination
                        // date. For example, hired on the 10th and still employed in a 30-day
                        // month gives 10th to 30th.
                        var dtdaPer = new DateTime(AnnoCorrente, MeseCorrente, 1);
                        var dtaxPer = primoGiorno.AddMonths(1).AddDays(-1d);

                        if (recorduniemens.DataAssunzione > dtdaPer)
                            dtdaPer = (DateTime)recorduniemens.DataAssunzione;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.DataCessazione) == false && recorduniemens.DataCessazione < dtaxPer)
                            dtaxPer = (DateTime)recorduniemens.DataCessazione;

                        ScriviCampoUniemens(s, "DataInizio", DataUniemens(dtdaPer));
                        ScriviCampoUniemens(s, "DataFine", DataUniemens(dtaxPer));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Periodo>");

                        // The ordinary pay amount is the same Imponibile declared above.
                        ScriviCampoUniemens(s, "ImpRetrOrdinaria", recorduniemens.Imponibile.ToString());

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</RetribuzioneOrdinaria>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiMeseSportSpet>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SportSpet>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</FondiSpeciali>");
                    }

                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiParticolari>");
                }

                SpaziFileUniemens--;
                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiRetributivi>");

                AssegniUniemens(s, recorduniemens);

                #region TFR

                // The accrued severance amount at 31 December is declared only in the February
                // declaration, with "0" when missing.
                if (MeseCorrente == 2)
                {
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.Accantonamento3112) == false)
                        ScriviCampoUniemens(s, "TFR", recorduniemens.Accantonamento3112.ToString());
                    else
                        ScriviCampoUniemens(s, "TFR", "0");
                }


                // GestioneTFR is written only when the employee has TFRGestione "S" and from 2007
                // on.
                if (recorduniemens.TFRGestione == "S" && AnnoCorrente >= 2007)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<GestioneTFR>");
                    SpaziFileUniemens++;

                    // DestinazioneTFR needs both a choice date and a severance taxable base.
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRDataScelta) == false && FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRImponibile) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DestinazioneTFR>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "TipoScelta", recorduniemens.TFRTipoScelta);

                        dataRif = (DateTime)recorduniemens.TFRDataScelta;

                        ScriviCampoUniemens(s, "DataScelta", dataRif.Year.ToString("0000") + "-"
                             + dataRif.Month.ToString("00") + "-"
                             + dataRif.Day.ToString("00"));

                        // Choice type "IQ" omits the worker profile and the fund/treasury
                        // destination. It leaves only the QUIR flag.
                        if (recorduniemens.TFRTipoScelta != "IQ")
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ProfiloLav>");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(s, "IscrizPrevObbl", recorduniemens.TFRIscrizionePrevidenzaObbl);
                            ScriviCampoUniemens(s, "IscrizPrevCompl", recorduniemens.TFRIscrizionePrevidenzaCompl);
                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ProfiloLav>");
                        }

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<SceltaDest>");
                        SpaziFileUniemens++;

                        if (recorduniemens.TFRTipoScelta != "IQ")
                        {
                            // SceltaTFR is written unless the full 100% goes to complementary
                            // pension.
                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRFondoMisuraPercPrevCompl) == true || recorduniemens.TFRFondoMisuraPercPrevCompl != chm)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<SceltaTFR>");
                                SpaziFileUniemens++;

                                ScriviCampoUniemens(s, "FondoTesoreria", recorduniemens.TFRFondoTesoreria);

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SceltaTFR>");
                            }


                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRFondo) == false)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<SceltaPrevCompl>");
                                SpaziFileUniemens++;

                                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRFondoDataAdesione) == false)
                                {
                                    dataRif = (DateTime)recorduniemens.TFRFondoDataAdesione;
                                    ScriviCampoUniemens(s, "DataAdesione", dataRif.Year.ToString("0000") + "-"
                                        + dataRif.Month.ToString("00") + "-"
                                        + dataRif.Day.ToString("00"));
                                }
                                else
                                    ScriviCampoUniemens(s, "DataAdesione", string.Empty);


                                ScriviCampoUniemens(s, "FormaPrevCompl", recorduniemens.TFRFondoFormaPrevidenzaCompl.ToString());
                                ScriviCampoUniemens(s, "TipoQuotaPrevCompl", recorduniemens.TFRFondoTipoQuotaPrevCompl);

                                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRFondoMisuraPercPrevCompl) == false)
                                    ScriviCampoUniemens(s, "MisuraPercPrevCompl", (recorduniemens.TFRFondoMisuraPercPrevCompl * chm).Value.ToString("00000"));

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SceltaPrevCompl>");
                            }
                        }

                        //quota TFR QUIR liquidata
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaQUIR) == false)
                            ScriviCampoUniemens(s, "SceltaQUIR", "S");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SceltaDest>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DestinazioneTFR>");
                    }

                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MeseTFR>");
                    SpaziFileUniemens++;

                    // The base is always written, with 0 when missing.
                    ScriviCampoUniemens(s, "BaseCalcoloTFR", FunzioniNumeriche.ToDecimal(recorduniemens.TFRImponibile).ToString());

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRAccantonamento) == false)
                        ScriviCampoUniemens(s, "BaseCalcoloPrevCompl", recorduniemens.TFRAccantonamento.ToString());

                    presente = false;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaTesoreria) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaPregressa) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoAnticipazioni) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoSaldo) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoContribuzione) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRivalutazione) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRImpostaSostitutiva) == false)
                        presente = true;

                    if (presente == true)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MeseTesoreria>");
                        SpaziFileUniemens++;


                        // Contribuzione holds treasury quota, back quota and revaluation.
                        // Prestazione holds recoveries and substitute tax. MeseTesoreria opens if
                        // either has data.
                        if ((FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaTesoreria) == false) ||
                            (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaPregressa) == false) ||
                            (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRivalutazione) == false))
                        {

                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Contribuzione>");
                            SpaziFileUniemens++;

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaTesoreria) == false)
                                ScriviCampoUniemens(s, "ImportoCorrente", recorduniemens.TFRQuotaTesoreria.ToString());

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaPregressa) == false)
                            {
                                dataTesto = string.Empty;
                                if (string.IsNullOrEmpty(recorduniemens.TFRPregressoAnnoMese) == false)
                                    dataTesto = recorduniemens.TFRPregressoAnnoMese.Substring(0, 4) + "-" + recorduniemens.TFRPregressoAnnoMese.Substring(4, 2);

                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1))
                                    + "<ImportoPregresso AnnoMeseDal=\"" + dataTesto + "\" TipoImpPregCMT= \"CF02\">"
                                    + recorduniemens.TFRQuotaPregressa + "</ImportoPregresso>");
                            }

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRivalutazione) == false)
                                ScriviCampoUniemens(s, "Rivalutazione", recorduniemens.TFRRivalutazione.ToString());

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Contribuzione>");
                        }

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoAnticipazioni) == false ||
                                FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoSaldo) == false ||
                                FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoContribuzione) == false ||
                                FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRImpostaSostitutiva) == false)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Prestazione>");
                            SpaziFileUniemens++;

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoSaldo) == false)
                                ScriviCampoUniemens(s, "ImportoLiquidazione", recorduniemens.TFRRecuperoSaldo.ToString());

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoAnticipazioni) == false)
                                ScriviCampoUniemens(s, "ImportoAnticipazione", recorduniemens.TFRRecuperoAnticipazioni.ToString());

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoContribuzione) == false)
                                ScriviCampoUniemens(s, "RecuperoContribuzione", recorduniemens.TFRRecuperoContribuzione.ToString());

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRImpostaSostitutiva) == false)
                                ScriviCampoUniemens(s, "ImpostaSostitutiva", recorduniemens.TFRImpostaSostitutiva.ToString());

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Prestazione>");
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MeseTesoreria>");
                    }


                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaQUIR) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MeseQUIR>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "QUIRLiquidataBustaPaga", recorduniemens.TFRQuotaQUIR.ToString());
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MeseQUIR>");
                    }


                    // MisureCompensative holds type 13 tags (employer) then type 14 tags. It is
                    // written only inside GestioneTFR.
                    presente = false;
                    if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 13) != null)
                        presente = true;
                    if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 14) != null)
                        presente = true;

                    //Compensative
                    if (presente == true)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MisureCompensative>");
                        SpaziFileUniemens++;

                        tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 13);      //datore di lavoro
                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 13));

                        tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 14);  //INPS
                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 14));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MisureCompensative>");
                    }


                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MeseTFR>");

                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</GestioneTFR>");
                }

                #endregion

                #region cig
                if (recorduniemens.Tcig != null)
                {
                    // ChiudiCIGPregressaUniemens receives bridator own list of cloned items rather than
                    // the collection being enumerated below.
                    ObservableCollection<Uniemenscig> oucig = new ObservableCollection<Uniemenscig>();

                    foreach (Uniemenscig z in recorduniemens.Tcig) //copia
                    {
                        oucig.Add(z.Clone() as Uniemenscig);

                    }

                    bool swciga = false;
                    byte camposettimanaprec = 0;
                    string camposettimanaanmese = string.Empty;

                    // Entries are sorted by month and then week. One CIGPregressa is opened per
                    // month and one SettimanaCIG per week, always closing the inner tag before the
                    // outer one.
                    foreach (Uniemens.Model.Uniemenscig cig in recorduniemens.Tcig.OrderBy(z => z.AnnoMese).ThenBy(z => z.Settimana))
                    {
                        // Rows with week 0 are skipped here.
                        if (cig.Settimana != 0)
                        {
                            if (swciga == false || camposettimanaanmese != cig.AnnoMese)
                            {
                                // On a month change, the open week is closed and
                                // camposettimanaprec is reset to 0. This reopens the same week
                                // number in the new month.
                                if (camposettimanaanmese != cig.AnnoMese)
                                {
                                    if (camposettimanaprec != 0)
                                    {
                                        SpaziFileUniemens--;
                                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SettimanaCIG>");
                                        camposettimanaprec = 0;
                                    }

                                    // Also called before the first month, with an empty month
                                    // string.
                                    ChiudiCIGPregressaUniemens(s, oucig, camposettimanaanmese);

                                    if (swciga == true)
                                    {
                                        SpaziFileUniemens--;
                                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CIGPregressa>");
                                    }

                                }


                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<CIGPregressa>");
                                SpaziFileUniemens++;
                                ScriviCampoUniemens(s, "AnnoMeseCIG", cig.AnnoMese);
                                camposettimanaanmese = cig.AnnoMese;
                                swciga = true;
                            }


                            if (camposettimanaprec != cig.Settimana)
                            {
                                if (camposettimanaprec != 0)
                                {
                                    SpaziFileUniemens--;
                                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SettimanaCIG>");
                                }

                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<SettimanaCIG>");
                                SpaziFileUniemens++;
                                ScriviCampoUniemens(s, "IdSettimanaCIG", cig.Settimana.ToString());
                                ScriviCampoUniemens(s, "TipoCoperturaCIG", cig.TipoCopertura);
                            }

                            ScriviCampoUniemens(s, "CodiceEventoCIG", cig.CodiceEvento);

                            camposettimanaprec = cig.Settimana;

                        }

                    }

                    // After the loop, the last open week and month are closed in the same order as
                    // inside the loop.
                    if (camposettimanaprec != 0)
                    {
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SettimanaCIG>");
                    }

                    if (swciga == true)
                    {
                        ChiudiCIGPregressaUniemens(s, oucig, camposettimanaanmese);

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CIGPregressa>");
                    }

                }
                #endregion


                if (recorduniemens.Tmeseprec != null)
                {
                    foreach (Uniemens.Model.Uniemensmeseprec meseprec in recorduniemens.Tmeseprec)
                    {
                        // From 2009 on, each previous month is identified by bridator year-month.
                        // Earlier declarations use the consolidation attribute instead.
                        if (AnnoCorrente > 2008)
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MesePrecedente AnnoMeseMP =\"" + meseprec.AnnoMese + "\">");
                        else
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MesePrecedente TipoConsolidamento =\"S\">");
                        SpaziFileUniemens++;

                        // Contractual data for previous months comes from the current record, not
                        // from meseprec.
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.UnitaOperativa) == false)
                            ScriviCampoUniemens(s, "UnitaOperativa", recorduniemens.UnitaOperativa.ToString());
                        else
                            ScriviCampoUniemens(s, "UnitaOperativa", "0");

                        if (AnnoCorrente > 2008 || (AnnoCorrente == 2008 && MeseCorrente > 6))
                            ScriviCampoUniemens(s, "OrarioContrattuale", recorduniemens.OrarioContrattuale.ToString());

                        if (AnnoCorrente > 2015 || (AnnoCorrente == 2015 && MeseCorrente == 12))
                        {
                            if (string.IsNullOrEmpty(recorduniemens.TipoApplCongedoParOre) == false)
                                ScriviCampoUniemens(s, "TipoApplCongedoParOre", recorduniemens.TipoApplCongedoParOre.ToString());
                        }


                        ScriviCampoUniemens(s, "TipoPaga", recorduniemens.TipoPaga);
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.DivisoreOrarioContrattuale) == false)
                            ScriviCampoUniemens(s, "DivisoreOrarioContr", (recorduniemens.DivisoreOrarioContrattuale * 100).ToString());

                        if (AnnoCorrente > 2008 || (AnnoCorrente == 2008 && MeseCorrente > 6))
                        {
                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PercPartTime) == false)
                            {
                                ScriviCampoUniemens(s, "PercPartTime", recorduniemens.PercPartTime.ToString());
                                if (AnnoCorrente > 2012 || (AnnoCorrente == 2012 && MeseCorrente >= 6))
                                    ScriviCampoUniemens(s, "PercPartTimeMese", recorduniemens.PercPartTime.ToString());
                            }

                            ScriviCampoUniemens(s, "NumMensilita", recorduniemens.NumeroMensilita.ToString());
                        }


                        //assunzione
                        if (meseprec.DataAssunzione != null)
                        {
                            dataRif = (DateTime)meseprec.DataAssunzione;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Assunzione>");
                            ScriviCampoUniemens(s, "GiornoAssunzione", dataRif.Day.ToString());
                            ScriviCampoUniemens(s, "TipoAssunzione", meseprec.TipoAssunzione);
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Assunzione>");
                        }

                        //cessazione
                        if (meseprec.DataCessazione != null)
                        {
                            dataRif = (DateTime)meseprec.DataCessazione;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Cessazione>");
                            ScriviCampoUniemens(s, "GiornoCessazione", dataRif.Day.ToString());
                            ScriviCampoUniemens(s, "TipoCessazione", meseprec.TipoCessazione);
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Cessazione>");
                        }


                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiRetributiviMesePrecedente>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "TipoLavoratore", string.IsNullOrEmpty(meseprec.TipoLavoratore) == true ? "0" : meseprec.TipoLavoratore);
                        ScriviCampoUniemens(s, "RetribTeorica", meseprec.RetribuzioneTeorica.ToString());

                        if (meseprec.OreLavorabili != null)
                            ScriviCampoUniemens(s, "OreLavorabili", (meseprec.OreLavorabili * chm).Value.ToString("0"));

                        // settimane corrette
                        for (int indice = 1; indice <= 6; indice++)
                        {
                            byte camposettimana = 0;
                            string tipoCopertura = string.Empty;

                            var proprietaSettimana = meseprec.GetType().GetProperty("Settimana" + indice.ToString());
                            if (proprietaSettimana.GetValue(meseprec, null) != null)
                                camposettimana = (byte)proprietaSettimana.GetValue(meseprec, null);

                            var proprietaCopertura = meseprec.GetType().GetProperty("TipoCopertura" + indice.ToString());
                            if (proprietaCopertura.GetValue(meseprec, null) != null)
                                tipoCopertura = (string)proprietaCopertura.GetValue(meseprec, null);

                            if (camposettimana != 0 && string.IsNullOrEmpty(tipoCopertura) == false)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Settimana>");
                                SpaziFileUniemens++;
                                ScriviCampoUniemens(s, "IdSettimana", camposettimana.ToString());
                                ScriviCampoUniemens(s, "TipoCopertura", tipoCopertura);

                                if (meseprec.Tsettimane != null)
                                {
                                    var eventiSettimana = meseprec.Tsettimane.Where(z => z.Settimana == camposettimana);
                                    foreach (Uniemenssettimane settimana in eventiSettimana)
                                    {
                                        ScriviCampoUniemens(s, "CodiceEvento", settimana.CodiceEvento);
                                    }
                                }
                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Settimana>");
                            }
                        }

                        if (meseprec.TUniemensgiorno != null)  //presenze al mese prec
                        {
                            foreach (Uniemens.Model.Uniemensgiorno giorno in meseprec.TUniemensgiorno)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Giorno GG=\"" + giorno.Giorno.ToString() + "\">");
                                SpaziFileUniemens++;
                                ScriviCampoUniemens(s, "Lavorato", giorno.Lavorato == true ? "S" : "N");

                                if (giorno.Uniemensgiornodettaglio != null)
                                    ScriviSezioneGiorno(s, giorno);

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Giorno>");
                            }
                        }

                        //differenze accredito
                        if (meseprec.Tsettimane != null)
                        {
                            // As in the current month, differences are the week-0 rows with a
                            // non-zero value.
                            var differenze = meseprec.Tsettimane.Where(z => z.Settimana == 0 && z.DifferenzeAccredito != 0);
                            foreach (Uniemens.Model.Uniemenssettimane differenza in differenze)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccredito>");
                                SpaziFileUniemens++;
                                ScriviCampoUniemens(s, "CodiceEvento", differenza.CodiceEvento);

                                if (this.swSettGiorniAccredito(differenza.CodiceEvento) == true)
                                    ScriviCampoUniemens(s, "SettAccredito", differenza.DifferenzeAccredito.ToString());
                                else
                                    ScriviCampoUniemens(s, "DiffAccredito", differenza.DifferenzeAccredito.ToString());

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DifferenzeAccredito>");
                            }
                        }

                        if (FunzioniNumeriche.IsNullOrZero(meseprec.GiorniRetribuiti) == false)
                            ScriviCampoUniemens(s, "GiorniRetribuiti", meseprec.GiorniRetribuiti.ToString());

                        presente = false;
                        if (FunzioniNumeriche.IsNullOrZero(meseprec.SettimaneUtili) == false)
                            ScriviCampoUniemens(s, "SettimaneUtili", meseprec.SettimaneUtili.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(meseprec.PreavvisoImponibile) == false || FunzioniNumeriche.IsNullOrZero(meseprec.PreavvisoDataDal) == false)
                            presente = true;
                        if (FunzioniNumeriche.IsNullOrZero(meseprec.BonusImporto) == false)
                            presente = true;

                        if (presente == true)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiParticolariMesePrecedente>");
                            SpaziFileUniemens++;

                            //preavviso
                            if (FunzioniNumeriche.IsNullOrZero(meseprec.PreavvisoImponibile) == false || FunzioniNumeriche.IsNullOrZero(meseprec.PreavvisoDataDal) == false)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<PreavvisoMesePrecedente>");
                                SpaziFileUniemens++;

                                // Both dates are cast without a null check. The block opens when
                                // either the taxable base or the start date is set.
                                dataRif = (DateTime)meseprec.PreavvisoDataDal;
                                dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                                ScriviCampoUniemens(s, "Dal", dataTesto);

                                dataRif = (DateTime)meseprec.PreavvisoDataAl;
                                dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                                ScriviCampoUniemens(s, "Al", dataTesto);

                                ScriviCampoUniemens(s, "NumSettimane", meseprec.PreavvisoNumeroSettimane.ToString());

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</PreavvisoMesePrecedente>");
                            }

                            //bonus
                            if (FunzioniNumeriche.IsNullOrZero(meseprec.BonusImporto) == false)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Bonus>");
                                SpaziFileUniemens++;

                                ScriviCampoUniemens(s, "ImportoBonus", meseprec.BonusImporto.ToString());
                                if (meseprec.BonusDecorrenza != null)
                                {
                                    dataRif = (DateTime)meseprec.BonusDecorrenza;
                                    ScriviCampoUniemens(s, "Decorrenza", dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-"
                                        + dataRif.Day.ToString("00"));
                                }

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Bonus>");
                            }

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiParticolariMesePrecedente>");
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiRetributiviMesePrecedente>");

                        // Family allowance data is written from the current record for every
                        // previous month.
                        AssegniUniemens(s, recorduniemens);

                        // AnnoMese is read as yyyy-MM, so characters 5–6 are the month. For
                        // example, "2023-02" selects February.
                        if (meseprec.AnnoMese.Substring(5, 2) == "02")
                        {
                            // For a February previous month, the 31 December accrual is read back
                            // by company, year, tax code and classification. It is "0" when none
                            // is found.
                            var accantonamento = provider.LeggiAccantonamento3112MP(recorduniemens.IdAziendeEnti, recorduniemens.Anno, recorduniemens.CodiceFiscale, recorduniemens.Qualifica1, recorduniemens.Qualifica2, recorduniemens.Qualifica3, recorduniemens.TipoContribuzione);
                            ScriviCampoUniemens(s, "TFR", accantonamento == null ? "0" : accantonamento.ToString());
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MesePrecedente>");

                    }
                }

                //errori
                if (string.IsNullOrEmpty(recorduniemens.CodiceComune))
                {
                    errUniemens = new UniemensErrori();
                    errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                    errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                    errUniemens.Errore = "Manca CodiceComune";
                    ListaUniemensErrori.Add(errUniemens);
                }

                if (string.IsNullOrEmpty(recorduniemens.CodiceContratto))
                {
                    errUniemens = new UniemensErrori();
                    errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                    errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                    errUniemens.Errore = "Manca CodiceContratto";
                    ListaUniemensErrori.Add(errUniemens);
                }



                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.GiorniRetribuiti) == false)
                {
                    numeroSettimane = 0;
                    // Counts weeks with coverage "X". An error is raised when the count exceeds
                    // the paid days. For example, 5 "X" weeks with 4 paid days is reported.
                    for (int indice = 1; indice <= 6; indice++)
                    {
                        var proprietaCopertura = recorduniemens.GetType().GetProperty("TipoCopertura" + indice.ToString());

                        if (proprietaCopertura.GetValue(recorduniemens, null) != null)
                            if (proprietaCopertura.GetValue(recorduniemens, null).ToString() == "X")
                                numeroSettimane++;
                    }

                    if (numeroSettimane != 0 && numeroSettimane > recorduniemens.GiorniRetribuiti.Value)
                    {
                        errUniemens = new UniemensErrori();
                        errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                        errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                        errUniemens.Errore = "Giorni retribuiti (" + (int)(recorduniemens.GiorniRetribuiti.Value) + ") minore settimane lavorate (" + numeroSettimane + ") ";
                        ListaUniemensErrori.Add(errUniemens);
                    }
                }

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContribuiteGiorniOre) == false)
                {
                    if (recorduniemens.Qualifica2 == "F" && recorduniemens.TipoContribuzione != "H0" && recorduniemens.TipoContribuzione != "G0")
                    {
                        // When days are declared instead of hours, more than 26 days is reported.
                        if (recorduniemens.ContribuiteGiorniOre.Value > 26)
                        {
                            errUniemens = new UniemensErrori();
                            errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                            errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                            errUniemens.Errore = "Giorni contributi superiori a 26";
                            ListaUniemensErrori.Add(errUniemens);
                        }
                    }
                }




                if (!string.IsNullOrEmpty(recorduniemens.IncentivoTipo) && !string.IsNullOrEmpty(recorduniemens.IncentivoTipo) && FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoImporto) && FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoArretrati))
                {
                    errUniemens = new UniemensErrori();
                    errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                    errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                    errUniemens.Errore = "Verificare importo,arretrati incentivo";
                    ListaUniemensErrori.Add(errUniemens);
                }
                if (!string.IsNullOrEmpty(recorduniemens.IncentivoTipo2) && !string.IsNullOrEmpty(recorduniemens.IncentivoTipo2) && FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoImporto2) && FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoArretrati2))
                {
                    errUniemens = new UniemensErrori();
                    errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                    errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                    errUniemens.Errore = "Verificare importo,arretrati incentivo";
                    ListaUniemensErrori.Add(errUniemens);
                }

                // Notice pay with a termination date needs a start date, an end date and a number
                // of weeks. Each missing one is reported separately.
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile) == false && FunzioniNumeriche.IsNullOrZero(recorduniemens.DataCessazione) == false)
                {
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal) == true)
                    {
                        errUniemens = new UniemensErrori();
                        errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                        errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                        errUniemens.Errore = "Preavviso manca data inizio";
                        ListaUniemensErrori.Add(errUniemens);
                    }
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataAl) == true)
                    {
                        errUniemens = new UniemensErrori();
                        errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                        errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                        errUniemens.Errore = "Preavviso manca data fine";
                        ListaUniemensErrori.Add(errUniemens);
                    }
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoNumeroSettimane) == true)
                    {
                        errUniemens = new UniemensErrori();
                        errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                        errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                        errUniemens.Errore = "Preavviso mancano numero settimane";
                        ListaUniemensErrori.Add(errUniemens);
                    }

                }

                if (swSportSpettacolo == true)
                {
                    // For sport/entertainment workers, missing GiorniUtili is reported when any
                    // day has coverage "X" or was worked.
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.GiorniUtili) == true && recorduniemens.TUniemensgiorno != null &&
                        (recorduniemens.TUniemensgiorno.Count(z => z.TipoCopertura == "X") > 0 ||
                         recorduniemens.TUniemensgiorno.Count(z => z.Lavorato == true) > 0))
                    {
                        errUniemens = new UniemensErrori();
                        errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                        errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                        errUniemens.Errore = "GiorniUtili non validi";
                        ListaUniemensErrori.Add(errUniemens);
                    }
                }

                // Closes the block opened at the top. SpaziFileUniemens returns to bridator value on
                // entry only if every nested ++ above had bridator matching --.
                SpaziFileUniemens--;
                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunciaIndividuale>");
            }
        }


        #region Corpo File

        private void CorpoFileUniemensDipendenti41(Uniemens.Model.Uniemens? recorduniemens)
        {
            // Hours are written as hundredths with no decimals: 168.5 becomes "16850".
            int Moltiplica100 = 100;

            // The file is reopened in append mode for each employee, so earlier sections written by
            // other methods stay in place and this block follows them. Disposing the writer at the end
            // of the block flushes it before the next call reopens the file.
            using (StreamWriter fileUniemens = new(NomeFileUniemens, append: true))
            {
                // SpaziFileUniemens is the nesting depth shared by every writer method: each opening
                // tag is indented by 3 × (depth − 1) spaces and then raises the depth, and each
                // closing tag lowers it first. Every += 1 in this method is matched by a -= 1 before
                // it returns. A mismatch would shift the indentation of everything written after it,
                // including other employees.
                fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaIndividuale>");
                SpaziFileUniemens += 1;
                ScriviCampoUniemens(fileUniemens, "CFLavoratore", recorduniemens.CodiceFiscale);
                ScriviCampoUniemens(fileUniemens, "Cognome", recorduniemens.Cognome);
                ScriviCampoUniemens(fileUniemens, "Nome", recorduniemens.Nome);
                ScriviCampoUniemens(fileUniemens, "Qualifica1", recorduniemens.Qualifica1);
                if (recorduniemens.Qualifica1 != "A" || recorduniemens.Qualifica1 != "B")
                {
                    ScriviCampoUniemens(fileUniemens, "Qualifica2", recorduniemens.Qualifica2);
                    ScriviCampoUniemens(fileUniemens, "Qualifica3", recorduniemens.Qualifica3);
                }
                if (!string.IsNullOrEmpty(recorduniemens.TipoContribuzione))
                    ScriviCampoUniemens(fileUniemens, "TipoContribuzione", recorduniemens.TipoContribuzione);
                // UnitaProduttiva is always present, as "0" when null or zero.
                if (!recorduniemens.UnitaProduttiva.IsNullOrZero())
                    ScriviCampoUniemens(fileUniemens, "UnitaProduttiva", recorduniemens.UnitaProduttiva.ToString());
                else
                    ScriviCampoUniemens(fileUniemens, "UnitaProduttiva", "0");
                ScriviCampoUniemens(fileUniemens, "CodiceComune", recorduniemens.CodiceComune);
                ScriviCampoUniemens(fileUniemens, "CodiceContratto", recorduniemens.CodiceContratto);
                //From 2021 december
                if (AnnoCorrente > 2021 || (AnnoCorrente == 2021 && MeseCorrente > 11))
                    ScriviCampoUniemens(fileUniemens, "TipoCodiceContratto", "02");

                ScriviCampoUniemens(fileUniemens, "TipoPaga", recorduniemens.TipoPaga);

                if (!recorduniemens.DivisoreOrarioContrattuale.IsNullOrZero())
                    ScriviCampoUniemens(fileUniemens, "DivisoreOrarioContr",
                        (recorduniemens.DivisoreOrarioContrattuale * 100).ToString());
                if (!recorduniemens.OrarioContrattuale.IsNullOrZero())
                    ScriviCampoUniemens(fileUniemens, "OrarioContrattuale", recorduniemens.OrarioContrattuale.ToString());
                if (!recorduniemens.PercPartTime.IsNullOrZero())
                {
                    ScriviCampoUniemens(fileUniemens, "PercPartTime", recorduniemens.PercPartTime.ToString());
                    // From June 2012 on, the same percentage is also written as PercPartTimeMese.
                    if (AnnoCorrente > 2012 || (AnnoCorrente == 2012 && MeseCorrente >= 6))
                        ScriviCampoUniemens(fileUniemens, "PercPartTimeMese", recorduniemens.PercPartTime.ToString());
                }
                if (!recorduniemens.NumeroMensilita.IsNullOrZero())
                    ScriviCampoUniemens(fileUniemens, "NumMensilita", recorduniemens.NumeroMensilita.ToString());
                AssunzioneCessazioneUniemens(fileUniemens, recorduniemens);
                fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiRetributivi>");
                SpaziFileUniemens += 1;
                // An empty worker type is written as "0". The switch below then treats it as a
                // non-daily type.
                ScriviCampoUniemens(fileUniemens, "TipoLavoratore",
                    string.IsNullOrEmpty(recorduniemens.TipoLavoratore) ? "0" : recorduniemens.TipoLavoratore);
                // A null theoretical pay is set to 0 on the record itself, not only in the output.
                if (recorduniemens.RetribuzioneTeorica == null)
                    recorduniemens.RetribuzioneTeorica = 0;
                ScriviCampoUniemens(fileUniemens, "RetribTeorica", recorduniemens.RetribuzioneTeorica.ToString());
                if (!recorduniemens.AumentoRetributivoCIGS.IsNullOrZero())
                    ScriviCampoUniemens(fileUniemens, "AumRetrCIGS", recorduniemens.AumentoRetributivoCIGS.ToString());
                if (recorduniemens.OreLavorabili != null)
                    ScriviCampoUniemens(fileUniemens, "OreLavorabili",
                        (recorduniemens.OreLavorabili * Moltiplica100)?.ToString("0"));

                // Weeks 1 to 6 are read by reflection from the properties Settimana1..6 and
                // TipoCopertura1..6. Renaming one of them makes GetProperty return null, and the next
                // line then throws. The (byte) cast unboxes, so the week property must hold a byte. A
                // week is written only when it has both a non-zero number and a non-empty coverage.
                for (int posizSettimana = 1; posizSettimana <= 6; posizSettimana++)
                {
                    byte camposettimana = 0;
                    string camposettCopertura = string.Empty;
                    System.Reflection.PropertyInfo? prop = recorduniemens.GetType().GetProperty("Settimana" + posizSettimana.ToString());
                    if (prop.GetValue(recorduniemens, null) != null)
                        camposettimana = (byte)prop.GetValue(recorduniemens, null);
                    prop = recorduniemens.GetType().GetProperty("TipoCopertura" + posizSettimana.ToString());
                    if (prop.GetValue(recorduniemens, null) != null)
                        camposettCopertura = (string)prop.GetValue(recorduniemens, null);
                    if (camposettimana != 0 && !string.IsNullOrEmpty(camposettCopertura))
                    {
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Settimana>");
                        SpaziFileUniemens += 1;
                        ScriviCampoUniemens(fileUniemens, "IdSettimana", camposettimana.ToString());
                        ScriviCampoUniemens(fileUniemens, "TipoCopertura", camposettCopertura);

                        // Rows in Tsettimane are matched to this week by week number. Rows with week 0
                        // are not matched here; they are used further down for credit differences.
                        if (recorduniemens.Tsettimane != null)
                        {
                            var differenzeaPrimaSettimana = from z in recorduniemens.Tsettimane
                                                            where z.Settimana == camposettimana
                                                            select z;
                            foreach (var differenzeaRiga in differenzeaPrimaSettimana)
                            {
                                ScriviCampoUniemens(fileUniemens, "CodiceEvento", differenzeaRiga.CodiceEvento);
                            }
                        }
                        SpaziFileUniemens -= 1;
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Settimana>");
                    }
                }

                bool swGiorni = false;

                // These worker types are reported day by day. For them, all of the day's events are
                // written without filtering, credit differences come from
                // TUniemensdifferenzeaccredito, and GiorniUtili is written in place of SettimaneUtili.
                switch (recorduniemens.TipoLavoratore)
                {
                    case "SC":
                    case "SY":
                    case "SR":
                    case "SX":
                    case "ST":
                    case "SZ":
                    case "SI":
                        swGiorni = true;
                        break;

                    default:
                        break;
                }
                if (swGiorni)
                {
                    //Giornate
                    if (recorduniemens.TUniemensgiorno != null)
                    {
                        foreach (var rigag in recorduniemens.TUniemensgiorno)
                        {
                            fileUniemens.WriteLine
                            (
                                new string(' ', 3 * (SpaziFileUniemens - 1))
                                + @"<Giorno GG="""
                                + rigag.Giorno.ToString()
                                + @""">"
                            );
                            SpaziFileUniemens += 1;
                            ScriviCampoUniemens(fileUniemens, "Lavorato", (rigag.Lavorato ? "S" : "N"));

                            // For these types TipoCoperturaGiorn is repeated before every EventoGiorn.
                            // When the day has no events, it is written once after Lavorato.
                            bool swCeEvento = false;
                            if (rigag.Uniemensgiornodettaglio != null)
                            {
                                foreach (var schedaeventi in rigag.Uniemensgiornodettaglio)
                                {
                                    swCeEvento = true;
                                    ScriviCampoUniemens
                                    (
                                        fileUniemens, "TipoCoperturaGiorn", rigag.TipoCopertura
                                    );
                                    fileUniemens.WriteLine
                                    (
                                        new string(' ', 3 * (SpaziFileUniemens - 1))
                                        + @"<EventoGiorn>"
                                    );
                                    SpaziFileUniemens += 1;
                                    ScriviCampoUniemens
                                    (
                                        fileUniemens, "CodiceEventoGiorn", schedaeventi.CodiceEvento
                                    );
                                    if (!(schedaeventi.NumeroOreEvento.IsNullOrZero()))
                                    {
                                        ScriviCampoUniemens
                                        (
                                            fileUniemens,
                                            "NumOreEvento",
                                            schedaeventi.NumeroOreEvento.ToString()
                                        );
                                    }
                                    // The CIG identifier is written only for codes outside the fixed
                                    // list, and only when bridator type is "T" or "A".
                                    if (swIdentEventoCIGTipoEventoCIG(schedaeventi.CodiceEvento))
                                    {
                                        if (schedaeventi.IdentEventoCigTipo == "T" || schedaeventi.IdentEventoCigTipo == "A")
                                        {
                                            fileUniemens.WriteLine
                                            (
                                                new string(' ', 3 * (SpaziFileUniemens - 1))
                                                + "<IdentEventoCIG TipoEventoCIG=\"" + schedaeventi.IdentEventoCigTipo + "\">"
                                                + schedaeventi.IdentEventoCigNumero
                                                + "</IdentEventoCIG>"
                                            );
                                        }
                                    }
                                    SpaziFileUniemens -= 1;
                                    fileUniemens.WriteLine
                                    (
                                        new string(' ', 3 * (SpaziFileUniemens - 1))
                                        + "</EventoGiorn>"
                                    );
                                } // Giornodettaglio
                            }
                            if (!swCeEvento)
                                ScriviCampoUniemens
                                (
                                    fileUniemens, "TipoCoperturaGiorn", rigag.TipoCopertura
                                );

                            SpaziFileUniemens -= 1;
                            fileUniemens.WriteLine
                            (
                                new string(' ', 3 * (SpaziFileUniemens - 1))
                                + "</Giorno>"
                            );
                        } //TUniemensgiorno
                    }
                }
                else
                {
                    //Giornate
                    if (recorduniemens.TUniemensgiorno != null)
                    {

                        foreach (var rigag in recorduniemens.TUniemensgiorno)
                        {
                            fileUniemens.WriteLine
                            (
                                new string(' ', 3 * (SpaziFileUniemens - 1))
                                + @"<Giorno GG=""" + rigag.Giorno.ToString() + @""">"
                            );
                            SpaziFileUniemens += 1;
                            ScriviCampoUniemens(fileUniemens, "Lavorato", (rigag.Lavorato ? "S" : "N"));
                            // Days are written even without details; then only GG and Lavorato appear.
                            if (rigag.Uniemensgiornodettaglio != null)
                                ScriviSezioneGiorno(fileUniemens, rigag);
                            SpaziFileUniemens -= 1;
                            fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Giorno>");
                        } //TUniemensgiorno
                    }
                }

                //Giorni di accredito
                if (swGiorni)
                {
                    if (recorduniemens.TUniemensdifferenzeaccredito != null)
                    {
                        //Giorni di accredito

                        foreach (var rigaddacr in recorduniemens.TUniemensdifferenzeaccredito)
                        {
                            fileUniemens.WriteLine
                            (
                                new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccredito>"
                            );
                            SpaziFileUniemens += 1;
                            ScriviCampoUniemens(fileUniemens, "CodiceEvento", rigaddacr.CodiceEvento);
                            ScriviCampoUniemens
                            (
                                fileUniemens,
                                "DiffAccredito",
                                rigaddacr.DiffGiorniSettimAccredito.ToString()
                            );
                            SpaziFileUniemens -= 1;
                            fileUniemens.WriteLine
                            (
                                new string(' ', 3 * (SpaziFileUniemens - 1))
                                + "</DifferenzeAccredito>"
                            );
                        }
                    }
                }
                else
                {
                    if (recorduniemens.Tsettimane != null)
                    {
                        // Week-0 rows with a non-zero difference are the credit differences for the
                        // other worker types.
                        var differenzeaccredito = from z in recorduniemens.Tsettimane
                                                  where z.Settimana == 0 && (z.DifferenzeAccredito != 0)
                                                  select z;
                        foreach (var uniemens in differenzeaccredito)
                        {
                            //Giorni di accredito
                            fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccredito>");
                            SpaziFileUniemens += 1;
                            ScriviCampoUniemens(fileUniemens, "CodiceEvento", uniemens.CodiceEvento);
                            ScriviCampoUniemens(fileUniemens, "DiffAccredito", uniemens.DifferenzeAccredito.ToString());
                            SpaziFileUniemens -= 1;
                            fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DifferenzeAccredito>");
                        }
                    }
                }
                if (!swGiorni)
                {
                    if (!recorduniemens.SettimaneUtili.IsNullOrZero())
                        ScriviCampoUniemens(fileUniemens, "SettimaneUtili", recorduniemens.SettimaneUtili.ToString());
                }
                else
                    ScriviCampoUniemens(fileUniemens, "GiorniUtili", FunzioniNumeriche.ToDecimal((decimal?)recorduniemens.GiorniUtili).ToString());

                if (recorduniemens.TUniemenseventicig != null)
                {
                    // The GestioneEventiCIG wrapper is opened only for a non-empty list. The closing
                    // check below must use the same condition, or the depth and the tags get out of
                    // step.
                    if (recorduniemens.TUniemenseventicig.Count() > 0)
                    {
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<GestioneEventiCIG>");
                        SpaziFileUniemens += 1;
                    }

                    foreach (var eventicig in recorduniemens.TUniemenseventicig)
                    {
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<EventoCIG>");
                        SpaziFileUniemens += 1;
                        // Here TipoEventoCIG is always written as 'T', whatever the event holds.
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<IdentEventoCIG TipoEventoCIG='T'>" + eventicig.IdentEventoCIG + "</IdentEventoCIG>");
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Did>");
                        SpaziFileUniemens += 1;
                        // A null flag writes "N".
                        ScriviCampoUniemens(fileUniemens, "PresenzaDid", eventicig.swPresensaDid.GetValueOrDefault() ? "S" : "N");
                        if (!string.IsNullOrEmpty(eventicig.QualProfDid))
                            ScriviCampoUniemens(fileUniemens, "QualProf", eventicig.QualProfDid);
                        SpaziFileUniemens -= 1;
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Did>");
                        //pagamento diretto
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<PagDiretto>");
                        SpaziFileUniemens += 1;
                        if (!string.IsNullOrEmpty(eventicig.IBAN))
                            ScriviCampoUniemens(fileUniemens, "IBAN", eventicig.IBAN);
                        if (!string.IsNullOrEmpty(eventicig.CodSindacale))
                            ScriviCampoUniemens(fileUniemens, "CodSindacale", eventicig.CodSindacale);
                        if (!eventicig.ImpAnf.IsNullOrZero())
                            ScriviCampoUniemens(fileUniemens, "ImpANF", eventicig.ImpAnf.Value.ToString());
                        if (!eventicig.TrattPens.IsNullOrZero())
                            ScriviCampoUniemens(fileUniemens, "TrattPens", eventicig.TrattPens.Value.ToString());
                        ScriviCampoUniemens(fileUniemens, "DetrazLavDip", eventicig.swDetrazLavDip.GetValueOrDefault() ? "S" : "N");
                        ScriviCampoUniemens(fileUniemens, "DetrazCarichiFam", eventicig.swDetrazLavDip.GetValueOrDefault() ? "S" : "N");
                        SpaziFileUniemens -= 1;
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</PagDiretto>");
                        SpaziFileUniemens -= 1;
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</EventoCIG>");
                    }

                    if (recorduniemens.TUniemenseventicig.Count() > 0)
                    {
                        SpaziFileUniemens -= 1;
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</GestioneEventiCIG>");
                    }
                }

                // DatiParticolari appears for a sports or entertainment qualification code, or for
                // types SY, SX and SZ. For those three types without a code, the element is written
                // empty.
                bool swDatiParticolari = false;
                if (!recorduniemens.EnpalsCodiceQualifica.IsNullOrZero())
                    swDatiParticolari = true;
                if (recorduniemens.TipoLavoratore == "SY" || recorduniemens.TipoLavoratore == "SX" || recorduniemens.TipoLavoratore == "SZ")
                    swDatiParticolari = true;
                if (swDatiParticolari)
                {
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiParticolari>");
                    SpaziFileUniemens += 1;
                    if (!recorduniemens.EnpalsCodiceQualifica.IsNullOrZero())
                    {

                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<TipoLavSportSpet>");
                        SpaziFileUniemens += 1;
                        // TipoRapportoLav is written only when Qualifica1 is "S" or "U";
                        // CodiceQualifica is always written.
                        if (recorduniemens.Qualifica1 == "S" || recorduniemens.Qualifica1 == "U")
                            ScriviCampoUniemens(fileUniemens, "TipoRapportoLav", recorduniemens.EnpalsTipoRapportoLavoro);
                        ScriviCampoUniemens(fileUniemens, "CodiceQualifica", recorduniemens.EnpalsCodiceQualifica);
                        SpaziFileUniemens -= 1;
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</TipoLavSportSpet>");
                    }
                    SpaziFileUniemens -= 1;
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiParticolari>");
                }
                SpaziFileUniemens -= 1;
                fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiRetributivi>");
                SpaziFileUniemens -= 1;
                fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunciaIndividuale>");
            }
        }

        /// <summary>
        /// Writes the events of one day for the worker types that are not in the daily list. Only
        /// events kept by UniemensgiornodettaglioFiltraEventi are written. TipoCoperturaGiorn is
        /// written at most once per day, by the first event that falls in one of the three code groups
        /// below. The order of the detail rows therefore decides which coverage value is written. A day
        /// whose events fall in none of the groups gets no TipoCoperturaGiorn.
        /// </summary>
        private void ScriviSezioneGiorno(StreamWriter writer, Uniemensgiorno record)
        {
            bool Casuscopeginoprimodettaglio = false;
            foreach (Uniemensgiornodettaglio recorddettaglio
                in UniemensgiornodettaglioFiltraEventi(record.Uniemensgiornodettaglio))
            {
                switch (recorddettaglio.CodiceEvento)
                {
                    // Codes in this group write coverage "2".
                    case "MA0":
                    case "MB0":
                    case "MV5":
                    case "PD0":
                    case "PE0":
                    case "PB0":
                    case "TB0":
                    case "PG0":
                    case "QB5":
                    case "XB3":
                    case "MB1":
                    case "DVV":
                    case "PG2":
                    case "PG4":
                        if (!Casuscopeginoprimodettaglio)
                        {
                            ScriviCampoUniemens
                                (
                                writer,
                                "TipoCoperturaGiorn",
                                "2"
                                );
                            Casuscopeginoprimodettaglio = true;
                        }

                        break;

                    // Codes in this group write coverage "1".
                    case "MA2":
                    case "MA3":
                    case "MV2":
                    case "MV3":
                    case "MV4":
                    case "MV9":
                    case "PD1":
                    case "PE1":
                    case "PB1":
                    case "TB1":
                    case "PF1":
                    case "PG1":
                    case "PG3":
                    case "PG5":
                    case "MD1":
                    case "AUA":
                        if (!Casuscopeginoprimodettaglio)
                        {
                            ScriviCampoUniemens
                                (
                                writer,
                                "TipoCoperturaGiorn",
                                "1"
                                );
                            Casuscopeginoprimodettaglio = true;
                        }

                        break;

                    // Codes in this group write the day's own TipoCopertura.
                    case "TA1":
                    case "RA1":
                    case "MV6":
                    case "MV7":
                    case "MV8":
                    case "MZ2":
                    case "MZ5":
                    case "MA1":
                    case "MB4":

                        if (!Casuscopeginoprimodettaglio)
                        {
                            ScriviCampoUniemens
                                (
                                writer,
                                "TipoCoperturaGiorn",
                                record.TipoCopertura
                                );
                            Casuscopeginoprimodettaglio = true;
                        }

                        break;
                }
                writer.WriteLine
                    (
                    new string(' ', 3 * (SpaziFileUniemens - 1))
                    + @"<EventoGiorn>"
                    );
                SpaziFileUniemens += 1;
                ScriviCampoUniemens
                    (
                    writer, "CodiceEventoGiorn", recorddettaglio.CodiceEvento
                    );
                // The listed codes get no NumOreEvento. Every other code writes it even when the hours
                // are zero or null.
                switch (recorddettaglio.CodiceEvento)
                {
                    case "MV2":
                    case "MV3":
                    case "MV4":
                    case "MV8":
                    case "MV9":
                    case "MZ2":
                    case "MV6":
                    case "MV7":
                    case "MZ5":
                    case "MA2":
                    case "MA3":
                    case "PD1":
                    case "PE1":
                    case "PB1":
                    case "TB1":
                    case "PF1":
                    case "PG1":
                    case "PG3":
                    case "PG5":
                    case "MD1":
                    case "XB3":
                    case "AUA":
                    case "MB1":
                    case "MB4":
                    case "MA1":
                    case "DVV":
                        break;

                    default:
                        ScriviCampoUniemens
                            (
                            writer,
                            "NumOreEvento",
                            recorddettaglio.NumeroOreEvento.ToString()
                            );
                        break;
                }

                // The CIG identifier and InfoAggEvento are alternatives. Codes outside the fixed list
                // get the identifier, and only the other codes can carry additional info.
                if (swIdentEventoCIGTipoEventoCIG(recorddettaglio.CodiceEvento))
                    writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1))
                    + "<IdentEventoCIG TipoEventoCIG=\"" + recorddettaglio.IdentEventoCigTipo + "\">"
                    + recorddettaglio.IdentEventoCigNumero
                    + "</IdentEventoCIG>"
                    );
                else
                {
                    // InfoAggEvento is read as a two-character type, one separator character, then the
                    // value: "AB-123" gives type "AB" and text "123". A non-blank value shorter than
                    // three characters makes Substring throw.
                    if (!string.IsNullOrEmpty(recorddettaglio.InfoAggEvento) && !string.IsNullOrWhiteSpace(recorddettaglio.InfoAggEvento))
                    {
                        writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1))
                        + "<InfoAggEvento TipoInfoAggEvento =\""
                        + recorddettaglio.InfoAggEvento.Substring(0, 2)
                        + "\">" + recorddettaglio.InfoAggEvento.Substring(3, recorddettaglio.InfoAggEvento.Length - 3)
                        + "</InfoAggEvento>"
                        );
                    }
                }
                SpaziFileUniemens -= 1;
                writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</EventoGiorn>");
            }
        }

        /// <summary>
        /// Keeps the listed event codes plus any row whose CIG type is "T" or "A", whatever bridator code.
        /// The result is a new collection, and the order of the input is kept. A null list makes the
        /// query throw.
        /// </summary>
        private ObservableCollection<Uniemensgiornodettaglio> UniemensgiornodettaglioFiltraEventi(
            ObservableCollection<Uniemensgiornodettaglio> lista)
        {
            return new ObservableCollection<Uniemensgiornodettaglio>(
                from z in lista
                where (z.CodiceEvento == "MA0" || z.CodiceEvento == "MA2" || z.CodiceEvento == "MA3"
                     || z.CodiceEvento == "MB0"
                     || z.CodiceEvento == "MV2" || z.CodiceEvento == "MV3" || z.CodiceEvento == "MV4"
                     || z.CodiceEvento == "MV5"
                     || z.CodiceEvento == "MV6" || z.CodiceEvento == "MV7" || z.CodiceEvento == "MV8"
                     || z.CodiceEvento == "MV9"
                     || z.CodiceEvento == "MZ2" || z.CodiceEvento == "MZ5"
                     || z.CodiceEvento == "PD0" || z.CodiceEvento == "PE0" || z.CodiceEvento == "PB0"
                     || z.CodiceEvento == "TB0"
                     || z.CodiceEvento == "PD1" || z.CodiceEvento == "PE1" || z.CodiceEvento == "PB1"
                     || z.CodiceEvento == "TB1"
                     || z.CodiceEvento == "PF1"
                     || z.CodiceEvento == "PG0" || z.CodiceEvento == "PG1" || z.CodiceEvento == "PG2"
                     || z.CodiceEvento == "PG3" || z.CodiceEvento == "PG4" || z.CodiceEvento == "PG5"
                     || z.CodiceEvento == "RA1"
                     || z.CodiceEvento == "QB5" || z.CodiceEvento == "TA1" || z.CodiceEvento == "MD1" || z.CodiceEvento == "XB3" || z.CodiceEvento == "AUA" || z.CodiceEvento == "MB1" || z.CodiceEvento == "MB4" || z.CodiceEvento == "MA1" || z.CodiceEvento == "DVV" || z.IdentEventoCigTipo == "T" || z.IdentEventoCigTipo == "A")
                select z);
        }

        /// <summary>
        /// Returns true when the code is not in the fixed list. Only events outside the list carry an
        /// IdentEventoCIG element.
        /// </summary>
        private bool swIdentEventoCIGTipoEventoCIG(string codiceevento)
        {
            bool swnoTipo = false;
            if (codiceevento != "MA0" && codiceevento != "MA2" && codiceevento != "MA3"
                && codiceevento != "MB0"
                && codiceevento != "MV2" && codiceevento != "MV3" && codiceevento != "MV4" && codiceevento != "MV5"
                && codiceevento != "MV6" && codiceevento != "MV7" && codiceevento != "MV8" && codiceevento != "MV9"
                && codiceevento != "MZ2" && codiceevento != "MZ5"
                && codiceevento != "MZ5"
                && codiceevento != "PD0" && codiceevento != "PE0" && codiceevento != "PB0" && codiceevento != "TB0"
                && codiceevento != "PD1" && codiceevento != "PE1" && codiceevento != "PB1" && codiceevento != "TB1"
                && codiceevento != "PF1"
                && codiceevento != "PG0" && codiceevento != "PG1" && codiceevento != "PG2" && codiceevento != "PG3"
                && codiceevento != "PG4" && codiceevento != "PG5"
                && codiceevento != "RA1"
                && codiceevento != "QB5" && codiceevento != "TA1"
                && codiceevento != "MD1" && codiceevento != "XB3" && codiceevento != "AUA" && codiceevento != "MB1" && codiceevento != "MB4" && codiceevento != "MA1" && codiceevento != "DVV")
                swnoTipo = true;
            return swnoTipo;
        }

        /// <summary>
        /// Returns true for the codes that count toward credit days. Every other code, including null,
        /// gives false.
        /// </summary>
        private bool swSettGiorniAccredito(string codiceevento)
        {
            bool flagaccredito = false;
            switch (codiceevento)
            {
                case "MB1":
                case "MB2":
                case "MB3":
                case "MB4":
                case "MB5":
                case "PB0":
                case "PB1":
                case "TB0":
                case "TB1":
                case "QB5":
                case "XB3":
                    flagaccredito = true;
                    break;

                default: flagaccredito = false; break;
            }
            return flagaccredito;
        }

        /// <summary>
        /// A collaborator with zero taxable amount is neither written nor counted. A null amount throws
        /// on the decimal cast. The company totals are updated before the record is written, and
        /// NumeroDipendenti counts collaborators as well.
        /// </summary>
        private void CorpoFileUniemensCollaboratori(Uniemenscollaboratori? recordcollaboratore)
        {
            // Collaborators share the file and the depth counter with employees, so they must be
            // written at the same nesting level as the employee blocks.
            if (((decimal)recordcollaboratore.Imponibile) != 0)
            {
                UniemensAziendeFileCorrente.NumeroDipendenti += 1;
                // The int cast truncates: 1234.99 adds 1234, the same value that is written to
                // Imponibile below.
                UniemensAziendeFileCorrente.Imponibile +=
                    (int)recordcollaboratore.Imponibile;

                using (StreamWriter fileUniemens = new(NomeFileUniemens, append: true))
                {
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Collaboratore>");
                    SpaziFileUniemens += 1;
                    ScriviCampoUniemens(fileUniemens, "CFCollaboratore", recordcollaboratore.CodiceFiscale);
                    ScriviCampoUniemens(fileUniemens, "Cognome", recordcollaboratore.Cognome);
                    ScriviCampoUniemens(fileUniemens, "Nome", recordcollaboratore.Nome);
                    ScriviCampoUniemens(fileUniemens, "CodiceComune", recordcollaboratore.CodiceComune);
                    ScriviCampoUniemens(fileUniemens, "TipoRapporto", recordcollaboratore.TipoRapporto);
                    if (!(string.IsNullOrEmpty(recordcollaboratore.CodiceAttivita)))
                        ScriviCampoUniemens(fileUniemens, "CodiceAttivita", recordcollaboratore.CodiceAttivita);
                    ScriviCampoUniemens(fileUniemens, "Imponibile", ((int)recordcollaboratore.Imponibile).ToString());
                    // The rate is padded to four digits: 33 gives "0033". A fractional rate is rounded
                    // by the format, so 33.72 gives "0034". A null rate throws on .Value.
                    ScriviCampoUniemens(fileUniemens, "Aliquota", recordcollaboratore.Aliquota.Value.ToString("0000"));
                    if (!(string.IsNullOrEmpty(recordcollaboratore.AltraAssicurazione)))
                        ScriviCampoUniemens(fileUniemens, "AltraAss", recordcollaboratore.AltraAssicurazione);
                    if (recordcollaboratore.DataDal != null)
                    {
                        DateTime tempdata = recordcollaboratore.DataDal.Value;
                        // The date is built field by field as yyyy-MM-dd, so it does not depend on the
                        // current culture.
                        string dataconvert = tempdata.Year.ToString("0000") + "-" + tempdata.Month.ToString("00") + "-" + tempdata.Day.ToString("00");
                        ScriviCampoUniemens(fileUniemens, "Dal", dataconvert);
                    }
                    if (recordcollaboratore.DataAl != null)
                    {
                        DateTime tempdata = recordcollaboratore.DataAl.Value;
                        string dataconvert = tempdata.Year.ToString("0000") + "-" + tempdata.Month.ToString("00") + "-" + tempdata.Day.ToString("00");
                        ScriviCampoUniemens(fileUniemens, "Al", dataconvert);
                    }
                    if (!(string.IsNullOrEmpty(recordcollaboratore.CodCalamita)))
                        ScriviCampoUniemens(fileUniemens, "CodCalamita", recordcollaboratore.CodCalamita);
                    SpaziFileUniemens -= 1;
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Collaboratore>");
                }
            }
        }

        #endregion

        #region metodi

        /// <summary>
        /// Writes one employee's public-sector section. Each call reopens the file in append mode,
        /// so sections land in call order after whatever is already in it.
        /// </summary>
        private void CorpoFileUniemensINPDAP(Aziende recordazienda, UniemensINPDAP record)
        {
            // Scales the union-leave percentage to an integer, e.g. 0.5 * 1000 = 500. The int cast
            // truncates toward zero.
            decimal centinaio = 1000;
            // Scales the solidarity contribution for QuotaDatoreL166_91, e.g. 12.34 * 10 = 123.4,
            // truncated to 123.
            decimal dieci = 10;
            using (StreamWriter writer = new StreamWriter(NomeFileUniemens, true))
            {
                // The count goes up before anything is written, so an employee whose section fails
                // part-way is still counted.
                UniemensAziendeFileCorrente.NumeroDipendenti++;

                // SpaziFileUniemens is the nesting depth. Each line is indented by (depth - 1) * 3
                // spaces. Every opening tag raises the depth and every closing tag lowers it
                // before writing, so each open must be paired with a close or all later
                // indentation shifts.
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<D0_DenunciaIndividuale>");
                SpaziFileUniemens++;
                ScriviCampoUniemens(writer, "CFLavoratore", record.CodiceFiscale);
                ScriviCampoUniemens(writer, "Cognome", record.Cognome);
                ScriviCampoUniemens(writer, "Nome", record.Nome);
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<DatiSedeLavoro>");
                SpaziFileUniemens++;
                ScriviCampoUniemens(writer, "CodiceComune", record.CodiceComune);
                if (!String.IsNullOrEmpty(record.CodiceComune))
                {
                    Comuni com = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == record.CodiceComune);
                    ScriviCampoUniemens(writer, "CAP", com.Cap.ToString("00000"));
                }
                SpaziFileUniemens--;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</DatiSedeLavoro>");
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<E0_PeriodoNelMese>");
                SpaziFileUniemens++;
                DateTime giornoiniziomese = new DateTime(AnnoCorrente, MeseCorrente, 1);
                // Last day of the current month, e.g. 2024-02-01 plus one month minus one day
                // gives 2024-02-29.
                DateTime giornofinemese = giornoiniziomese.AddMonths(1).AddDays(-1);

                // Clamps the period to the declared month. This overwrites the record's own dates,
                // so later users of the record see the clamped values. A missing termination date
                // becomes the month end.
                if (record.DataAssunzione < giornoiniziomese) record.DataAssunzione = giornoiniziomese;
                if ((record.DataCessazione == null) || (record.DataCessazione > giornofinemese)) record.DataCessazione = giornofinemese;

                ScriviCampoUniemens(writer, "GiornoInizio", DataUniemens(record.DataAssunzione.Value));
                ScriviCampoUniemens(writer, "GiornoFine", DataUniemens(record.DataCessazione.Value));
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<InquadramentoLavPA>");
                SpaziFileUniemens++;
                ScriviCampoUniemens(writer, "TipoImpiego", record.InpdapTipoImpiego.ToString());
                ScriviCampoUniemens(writer, "TipoServizio", record.InpdapTipoServizio.ToString());
                ScriviCampoUniemens(writer, "Contratto", record.CodiceContratto);
                ScriviCampoUniemens(writer, "Qualifica", record.InpdapQualifica);
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.InpdapAspettativaSindacaleL30070))
                {
                    ScriviCampoUniemens(writer, "PercAspettativaL300_70", ((int)(record.InpdapAspettativaSindacaleL30070 * centinaio)).ToString());
                }
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.OrePartTime))
                {
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<PartTimePA>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(writer, "TipoPartTime", record.TipoPartTime);
                    // A null percentage stays null through the int? cast and is written as an
                    // empty value.
                    ScriviCampoUniemens(writer, "PercPartTime", ((int?)(record.PercPartTime * 1000)).ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</PartTimePA>");
                }
                SpaziFileUniemens--;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</InquadramentoLavPA>");
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<Gestioni>");
                SpaziFileUniemens++;
                Casse casse1 = record.Casse.FirstOrDefault(z => z.Tipo == "1");
                if (casse1 != null)
                {
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<GestPensionistica>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(writer, "CodGestione", casse1.CodiceDMA);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse1.Imponibile))
                        ScriviCampoUniemens(writer, "Imponibile", (Libreria.FunzioniNumeriche.Arrotonda((decimal)casse1.Imponibile, 0)).ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse1.Contributo))
                        ScriviCampoUniemens(writer, "Contributo", casse1.Contributo.ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse1.Contributo1percento))
                        ScriviCampoUniemens(writer, "Contrib1PerCento", casse1.Contributo1percento.ToString());
                    // Days useful for pension purposes are written only for employment type 2.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.InpdapTipoImpiego) && (int?)(record.InpdapTipoImpiego) == 2)
                        ScriviCampoUniemens(writer, "GiorniUtiliFiniPensionistici", record.GiorniLavorati.ToString());
                    ScriviCampoUniemens(writer, "StipendioTabellare", record.StipendioTabellare.ToString());
                    ScriviCampoUniemens(writer, "RetribIndivAnzianita", record.RetribIndivAnzianita.ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.ContributoSolidarietaPrevCompl))
                    {
                        ScriviCampoUniemens(writer, "QuotaDatoreL166_91", ((int)(record.ContributoSolidarietaPrevCompl * dieci)).ToString());
                        ScriviCampoUniemens(writer, "ContributoL166_91", record.ContributoSolidarietaPrevCompl.ToString());
                    }
                    // One RecuperoSgravi block is written per relief, in list order.
                    if (casse1.ListaSgravi.Count() != 0)
                    {
                        foreach (var sgravio in casse1.ListaSgravi)
                        {
                            writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<RecuperoSgravi>");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(writer, "AnnoRif", sgravio.Anno.ToString());
                            ScriviCampoUniemens(writer, "MeseRif", sgravio.Mese.ToString());
                            ScriviCampoUniemens(writer, "CodiceRecupero", sgravio.Codice);
                            // Code 49 relief may not exceed the fund's taxable amount. When it
                            // does, it is capped and bridator amount is recomputed at 7 % to two
                            // decimals, e.g. a cap of 1000 gives 70.00. This also changes the
                            // relief object itself.
                            if ((sgravio.Codice == "49") && (sgravio.Imponibile > Libreria.FunzioniNumeriche.ToDecimal(casse1.Imponibile)))
                            {
                                sgravio.Imponibile = Libreria.FunzioniNumeriche.ToDecimal(casse1.Imponibile);
                                sgravio.Importo = (Libreria.FunzioniNumeriche.Arrotonda((sgravio.Imponibile * 7) / 100, 2));
                            }
                            // AltroImponibile is written only for these codes, and only when their
                            // taxable amount is non-zero. It is rounded to whole units.
                            if (((sgravio.Codice == "38") || (sgravio.Codice == "39") || (sgravio.Codice == "40") || (sgravio.Codice == "44") || (sgravio.Codice == "28") || (sgravio.Codice == "45") || (sgravio.Codice == "46") || (sgravio.Codice == "47") || (sgravio.Codice == "48") || (sgravio.Codice == "49")) && !Libreria.FunzioniNumeriche.IsNullOrZero(sgravio.Imponibile))
                            {
                                ScriviCampoUniemens(writer, "AltroImponibile", (Libreria.FunzioniNumeriche.Arrotonda(sgravio.Imponibile, 0)).ToString());
                            }
                            ScriviCampoUniemens(writer, "Importo", (sgravio.Importo).ToString());
                            SpaziFileUniemens--;
                            writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</RecuperoSgravi>");
                            // For codes 48 and 49, when the relief covers less than the fund's
                            // taxable amount, the remainder goes into a separate code 57 block
                            // with zero amount. This block is written after the first one is
                            // closed, so the two are siblings. Example: fund 1500, relief 1000
                            // gives AltroImponibile 500.
                            if (((sgravio.Codice == "49") || (sgravio.Codice == "48")) && (Libreria.FunzioniNumeriche.ToDecimal(sgravio.Imponibile) != Libreria.FunzioniNumeriche.ToDecimal(casse1.Imponibile)))
                            {
                                // Nothing is written when the remainder rounds to zero or below.
                                if (Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(casse1.Imponibile) - Libreria.FunzioniNumeriche.ToDecimal(sgravio.Imponibile), 0) > 0)
                                {
                                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<RecuperoSgravi>");
                                    SpaziFileUniemens++;

                                    ScriviCampoUniemens(writer, "AnnoRif", sgravio.Anno.ToString());
                                    ScriviCampoUniemens(writer, "MeseRif", sgravio.Mese.ToString());
                                    ScriviCampoUniemens(writer, "CodiceRecupero", "57");
                                    ScriviCampoUniemens(writer, "AltroImponibile", (Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(casse1.Imponibile) - Libreria.FunzioniNumeriche.ToDecimal(sgravio.Imponibile), 0)).ToString());
                                    ScriviCampoUniemens(writer, "Importo", "0");
                                    SpaziFileUniemens--;
                                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</RecuperoSgravi>");
                                }
                            }
                        }
                    }
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</GestPensionistica>");
                }
                var casse2 = record.Casse.FirstOrDefault(z => z.Tipo == "6");
                if (casse2 != null)
                {
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<GestPrevidenziale>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(writer, "CodGestione", casse2.CodiceDMA);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse2.Imponibile))
                        ScriviCampoUniemens(writer, "Imponibile", Libreria.FunzioniNumeriche.Arrotonda((decimal)casse2.Imponibile, 0).ToString());
                    // Unlike Imponibile above, the TFR taxable amount is written unrounded and
                    // even when it is zero or null.
                    ScriviCampoUniemens(writer, "ImponibileTFR", casse2.Imponibile.ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse2.Contributo))
                        ScriviCampoUniemens(writer, "ContributoTFR", casse2.Contributo.ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</GestPrevidenziale>");
                }
                var casse3 = record.Casse.FirstOrDefault(z => z.Tipo == "9");
                if (casse3 != null)
                {
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<GestCredito>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(writer, "CodGestione", casse3.CodiceDMA);
                    // The credit fund membership flag is set only when no fund of another type is
                    // present on the record.
                    Casse altracassa = record.Casse.FirstOrDefault(z => z.Tipo != "9");
                    if (altracassa is null) ScriviCampoUniemens(writer, "AderenteCredito45_2007", "1");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse3.Imponibile))
                        ScriviCampoUniemens(writer, "Imponibile", Libreria.FunzioniNumeriche.Arrotonda((decimal)casse3.Imponibile, 0).ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse3.Contributo))
                        ScriviCampoUniemens(writer, "Contributo", casse3.Contributo.ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</GestCredito>");
                }
                var casse4 = record.Casse.FirstOrDefault(z => z.Tipo == "8");
                if (casse4 != null)
                {
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<ENPDEP>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(writer, "CodGestione", casse4.CodiceDMA);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse4.Imponibile))
                        ScriviCampoUniemens(writer, "Imponibile", Libreria.FunzioniNumeriche.Arrotonda((decimal)casse4.Imponibile, 0).ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse4.Contributo))
                        ScriviCampoUniemens(writer, "Contributo", casse4.Contributo.ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</ENPDEP>");
                }

                SpaziFileUniemens--;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</Gestioni>");

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.InpdapMotivoCessazione))
                    ScriviCampoUniemens(writer, "CodiceCessazione", record.InpdapMotivoCessazione.ToString());
                // The number of monthly payments is written only for 14 to 17, scaled by 10000,
                // e.g. 15 gives 150000.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.NumeroMensilita) && ((int?)record.NumeroMensilita >= 14) && ((int?)record.NumeroMensilita <= 17))
                    ScriviCampoUniemens(writer, "NumMensilita", ((int?)(record.NumeroMensilita * 10000)).ToString());
                SpaziFileUniemens--;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</E0_PeriodoNelMese>");
                SpaziFileUniemens--;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</D0_DenunciaIndividuale>");
            }
        }

        /// <summary>
        /// Writes the sports and entertainment section for one company registration number. It
        /// starts a new per-company totals entry, marked with the -ENPALS suffix, and makes it
        /// current, so all later counts and totals go to this entry.
        /// </summary>
        private void CorpoFileUniemensEnpals(Aziende recordazienda, string matricola, ObservableCollection<Uniemensenpals> testate, StreamWriter writer)
        {
            UniemensAziendeFileCorrente = new UniemensAziendeFile { RagionprineVaneAzienda = AziendaCalcolata + "-ENPALS", Matricola = matricola };
            ListaUniemensAziendeFile.Add(UniemensAziendeFileCorrente);
            // The registration number is split into a 6-character group code and a 3-character
            // activity number. A non-empty value shorter than 9 characters makes Substring throw.
            if (!String.IsNullOrEmpty(matricola))
            {
                ScriviCampoUniemens(writer, "CodiceGruppo", matricola.Substring(0, 6));
                ScriviCampoUniemens(writer, "NumeroAttivita", matricola.Substring(6, 3));
            }
            foreach (var testata in testate)
            {
                UniemensAziendeFileCorrente.NumeroDipendenti++;
                // Here the depth is raised before the opening tag and lowered after the closing
                // one, the reverse of the public-sector method. The depth still comes back to
                // where it started for each employee.
                SpaziFileUniemens++;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<DenIndivPosSportSpet>");
                // Pay details are queried once per employee.
                var dettagli = provider.GetDettaglioEnpals(testata.Id);
                ScriviCampoUniemens(writer, "CodiceFiscaleLavoratore", testata.CodiceFiscale);
                ScriviCampoUniemens(writer, "Cognome", testata.Cognome);
                ScriviCampoUniemens(writer, "Nome", testata.Nome);
                ScriviCampoUniemens(writer, "ProvinciaLuogoLavoro", testata.ProvinciaLuogoLavoro);
                foreach (var dettaglio in dettagli)
                {
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(dettaglio.ImportoRetribuzione))
                        UniemensAziendeFileCorrente.Imponibile += (int)dettaglio.ImportoRetribuzione.Value;
                    SpaziFileUniemens++;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<DatiRetribuzione>");
                    SpaziFileUniemens++;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<Periodo>");
                    SpaziFileUniemens++;
                    // Both period dates must be present; .Value throws on null.
                    ScriviCampoUniemens(writer, "DataInizio", dettaglio.PeriodoDal.Value.ToString("yyyy-MM-dd"));
                    ScriviCampoUniemens(writer, "DataFine", dettaglio.PeriodoAl.Value.ToString("yyyy-MM-dd"));
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</Periodo>");
                    ScriviCampoUniemens(writer, "NumeroGiorniLavorati", dettaglio.NumeroGiorniLavorati.ToString());
                    ScriviCampoUniemens(writer, "CodiceQualifica", dettaglio.CodiceQualifica);
                    ScriviCampoUniemens(writer, "TipoRapporto", dettaglio.TipoRapporto);
                    ScriviCampoUniemens(writer, "CodiceRetribuzione", dettaglio.CodiceRetribuzione);
                    // Amounts are written in cents, truncated, e.g. 12.345 becomes 1234.
                    ScriviCampoUniemens(writer, "ImportoRetribuzione", Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(dettaglio.ImportoRetribuzione) * 100).ToString());
                    ScriviCampoUniemens(writer, "CodiceAliquota", dettaglio.CodiceAliquota);
                    // The relief block is written only when a relieved amount exists. Bridator depth
                    // changes net to zero.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(dettaglio.ImportoAgevolato))
                    {
                        SpaziFileUniemens++;
                        writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<Agevolazione>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(writer, "Codice", dettaglio.CodiceAgevolazione);
                        ScriviCampoUniemens(writer, "ImportoAgevolato", Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(dettaglio.ImportoAgevolato) * 100).ToString());
                        SpaziFileUniemens--;
                        writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</Agevolazione>");
                        SpaziFileUniemens--;
                    }
                    SpaziFileUniemens++;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<Contributo>");
                    SpaziFileUniemens++;
                    decimal contributonormale = dettaglio.ContributoNormale.GetValueOrDefault();
                    // The normal contribution is written net of the relieved amount. It is
                    // truncated to whole units before the * 100, e.g. 100.75 - 10.20 = 90.55 gives
                    // 9000, unlike the other amounts, which keep their cents.
                    contributonormale -= dettaglio.ImportoAgevolato.GetValueOrDefault();
                    ScriviCampoUniemens(writer, "Normale", (Math.Truncate(contributonormale) * 100).ToString());
                    ScriviCampoUniemens(writer, "Aggiuntivo", Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(dettaglio.ContributoAggiuntivo) * 100).ToString());
                    ScriviCampoUniemens(writer, "Solidarieta", Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(dettaglio.ContributoSolidarieta) * 100).ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</Contributo>");
                    SpaziFileUniemens--;
                    // Pension deductions are written only when positive.
                    if (Libreria.FunzioniNumeriche.ToDecimal(dettaglio.TrattenutaPensione) > 0)
                        ScriviCampoUniemens(writer, "TrattenutePensioni", Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(dettaglio.TrattenutaPensione) * 100).ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</DatiRetribuzione>");
                    SpaziFileUniemens--;
                }
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</DenIndivPosSportSpet>");
                SpaziFileUniemens--;
            }
        }
        #endregion


        /// <summary>
        /// Appends one company block to NomeFileUniemens. tipodenunciaaziendale is written as the
        /// opening line, but the block always closes with "&lt;/DenunciaAziendale&gt;", so the
        /// caller must pass the matching opening tag. SpaziFileUniemens is shared nesting state:
        /// every increment here is paired with a decrement, so on return it is back to bridator value at
        /// entry.
        /// </summary>
        private void DatiAziendaliUniemens(Uniemensazienda recorduniemensazienda, string tipodenunciaaziendale)
        {
            using (var fileuniemens = new StreamWriter(NomeFileUniemens, append: true))
            {
                // Indent is 3 spaces per level below the current one. For example,
                // SpaziFileUniemens = 3 gives 3 * (3 - 1) = 6 spaces. A value of 0 would make a
                // negative count and new string would throw.
                fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + tipodenunciaaziendale);
                SpaziFileUniemens++;
                // A null or zero execution date leaves the DataEsecutivita element out entirely
                // rather than writing an empty one.
                if (!recorduniemensazienda.DataEsecutivita.IsNullOrZero<DateTime?>())
                {
                    var data = recorduniemensazienda.DataEsecutivita.Value;
                    // The date is built field by field so the output is always yyyy-MM-dd
                    // regardless of the current culture. For example, 5 March 2024 becomes
                    // "2024-03-05".
                    var st = data.Year.ToString("0000") + "-" + data.Month.ToString("00") + "-" + data.Day.ToString("00");
                    ScriviCampoUniemens(fileuniemens, "DataEsecutivita", st);
                }
                ScriviCampoUniemens(fileuniemens, "TrattQuotaLav", recorduniemensazienda.swTrattQuotaLav ? "S" : "N");
                ScriviCampoUniemens(fileuniemens, "NumLavoratori", recorduniemensazienda.NumeroLavoratori.ToString());
                if (recorduniemensazienda.Ttag != null)
                {
                    Uniemenstag tag = null;
                    // The existence check keeps ScriviTagUniemens from being called with an empty
                    // sequence. All type 501 tags are then written together, before
                    // ForzaAziendale, so output order follows this sequence of calls, not the
                    // order in Ttag.
                    tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 501);
                    if (tag != null)
                        ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 501));
                }
                ScriviCampoUniemens(fileuniemens, "ForzaAziendale", recorduniemensazienda.ForzaAziendale.ToString());
                if (recorduniemensazienda.Ttag != null || recorduniemensazienda.Uniemenscigazienda != null)
                {
                    Uniemenstag tag = null;
                    bool swok = false;
                    if (recorduniemensazienda.Ttag != null)
                    {
                        tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 502);
                        if (tag != null) swok = true;
                        // A revocation alone is enough to open FondoInterprof, even with no type
                        // 502 tag.
                        if (!string.IsNullOrEmpty(recorduniemensazienda.FondoInterprofRevoca)) swok = true;
                        if (swok)
                        {
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<FondoInterprof>");
                            SpaziFileUniemens++;
                            // REVO and REDI causals are filtered out of the 502 tags written here.
                            // Inside FondoInterprof only the remaining 502 tags and the Revoca
                            // field appear.
                            tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 502 && z.Causale != "REVO" && z.Causale != "REDI");
                            if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 502 && z.Causale != "REVO" && z.Causale != "REDI"));
                            if (!string.IsNullOrEmpty(recorduniemensazienda.FondoInterprofRevoca)) ScriviCampoUniemens(fileuniemens, "Revoca", recorduniemensazienda.FondoInterprofRevoca);
                            SpaziFileUniemens--;
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</FondoInterprof>");
                        }
                        tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 503);
                        if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 503));
                    }
                    // ConguagliCIG is opened if any item has tags or the second test matches. The
                    // loop filter below is stricter: for "C" it also needs Importo. So an item of
                    // type "C" with no tags and no Importo opens the container but writes no
                    // CIGAutorizzata.
                    if (recorduniemensazienda.Uniemenscigazienda != null && (recorduniemensazienda.Uniemenscigazienda.Count(x => x.Tags != null) > 0
                        || recorduniemensazienda.Uniemenscigazienda.Count(z => z.Tipo == "C" || (z.Tipo == "S" && z.Importo != null)) > 0))
                    {
                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<ConguagliCIG>");
                        SpaziFileUniemens++;
                        // Items with non-null Tags are always included, whatever their Tipo. An
                        // item whose Tipo matches no case still gets a CIGAutorizzata with only
                        // NumAutorizzazione inside it.
                        foreach (var ug in recorduniemensazienda.Uniemenscigazienda.Where(x => x.Tags != null || (x.Tipo == "C" || x.Tipo == "S") && x.Importo != null))
                        {
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CIGAutorizzata>");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(fileuniemens, "NumAutorizzazione", ug.NumeroAutorizzazione);
                            switch (ug.Tipo)
                            {
                                case "O":
                                    {
                                        // Here the indent is raised before the opening tag, unlike
                                        // the other containers, which write the tag first and then
                                        // raise it. So CIGOrd is written one level deeper than bridator
                                        // parent, and children share bridator level. The decrement
                                        // before the closing tag keeps the counter balanced.
                                        SpaziFileUniemens++;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CIGOrd>");
                                        // Unlike "S"/"C", this branch reads ug.Tags without a null
                                        // check. An item reaches this case only through the loop
                                        // filter, which lets "O" in only when Tags is not null.
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 551);
                                        if (tag != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 551));
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 552);
                                        // The credit block is written when there is a 552 tag or a
                                        // non-zero Importo. A zero Importo is left out, and the
                                        // 552 tags are written whether or not any exist.
                                        if (tag != null || !ug.Importo.IsNullOrZero<decimal?>())
                                        {
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CongCIGOACredito>");
                                            SpaziFileUniemens++;
                                            if (!ug.Importo.IsNullOrZero<decimal?>()) ScriviCampoUniemens(fileuniemens, "CongCIGOImporto", ug.Importo.ToString());
                                            ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 552));
                                            SpaziFileUniemens--;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CongCIGOACredito>");
                                        }
                                        SpaziFileUniemens--;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CIGOrd>");
                                        break;
                                    }
                                case "S":
                                case "C":
                                    {
                                        SpaziFileUniemens++;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CIGStraord>");
                                        Uniemenstag tag1 = null, tag2 = null;
                                        if (ug.Tags != null)
                                        {
                                            // tag1 is reused: after the 553 tags are written it
                                            // holds the first 554 tag, and it is that tag that
                                            // drives the CongCIGSACredito test below.
                                            tag1 = ug.Tags.FirstOrDefault(z => z.Tipo == 553);
                                            if (tag1 != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 553));
                                            tag1 = ug.Tags.FirstOrDefault(z => z.Tipo == 554);
                                            tag2 = ug.Tags.FirstOrDefault(z => z.Tipo == 556);
                                        }
                                        // When Tags is null, only a non-zero Importo can open the
                                        // credit block. That is why tag1 and tag2 are tested and
                                        // not ug.Tags.
                                        if (tag1 != null || tag2 != null || !ug.Importo.IsNullOrZero<decimal?>())
                                        {
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CongCIGSACredito>");
                                            SpaziFileUniemens++;
                                            if (!ug.Importo.IsNullOrZero<decimal?>()) ScriviCampoUniemens(fileuniemens, "CongCIGSImporto", ug.Importo.ToString());
                                            if (tag1 != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 554));
                                            if (tag2 != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 556));
                                            SpaziFileUniemens--;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CongCIGSACredito>");
                                        }
                                        SpaziFileUniemens--;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CIGStraord>");
                                        break;
                                    }
                                case "D":
                                    {
                                        SpaziFileUniemens++;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CIGinDeroga>");
                                        // As with "O", the unguarded ug.Tags is only reached
                                        // through the Tags != null branch of the loop filter,
                                        // because "D" is not one of the types that Importo lets
                                        // in.
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 555);
                                        if (tag != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 555));
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 559);
                                        if (tag != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 559));
                                        if (!ug.Importo.IsNullOrZero<decimal?>())
                                        {
                                            // The inner block is indented one extra level before
                                            // bridator opening tag, the same pattern as CIGOrd.
                                            SpaziFileUniemens++;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CongCIGDACredito>");
                                            ScriviCampoUniemens(fileuniemens, "CongCIGDImporto", ug.Importo.ToString());
                                            SpaziFileUniemens--;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CongCIGDACredito>");
                                        }
                                        SpaziFileUniemens--;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CIGinDeroga>");
                                        break;
                                    }
                                case "F":
                                    {
                                        SpaziFileUniemens++;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<FondoSol>");
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 557);
                                        if (tag != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 557));
                                        // The same non-zero Importo is written both as a debit
                                        // here and as a credit below. The two blocks have
                                        // identical conditions, so either both appear or neither
                                        // does.
                                        if (!ug.Importo.IsNullOrZero<decimal?>())
                                        {
                                            SpaziFileUniemens++;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CongFSolCausaleADebito>");
                                            ScriviCampoUniemens(fileuniemens, "CongFSolImportoADebito", ug.Importo.ToString());
                                            SpaziFileUniemens--;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CongFSolCausaleADebito>");
                                        }
                                        // The 558 tags are written between the debit and credit
                                        // blocks, so this order is kept in the output.
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 558);
                                        if (tag != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 558));
                                        if (!ug.Importo.IsNullOrZero<decimal?>())
                                        {
                                            SpaziFileUniemens++;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CongFSolCausaleACredito>");
                                            ScriviCampoUniemens(fileuniemens, "CongFSolImportoACredito", ug.Importo.ToString());
                                            SpaziFileUniemens--;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CongFSolCausaleACredito>");
                                        }
                                        SpaziFileUniemens--;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</FondoSol>");
                                        break;
                                    }
                            }
                            SpaziFileUniemens--;
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CIGAutorizzata>");
                        }
                        SpaziFileUniemens--;
                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</ConguagliCIG>");
                    }
                    if (recorduniemensazienda.Ttag != null)
                    {
                        swok = false;
                        // AziendaTFR is written only if at least one 504 or 505 tag exists, so an
                        // empty container is never emitted.
                        if (recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 504) != null) swok = true;
                        if (recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 505) != null) swok = true;
                        if (swok)
                        {
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<AziendaTFR>");
                            SpaziFileUniemens++;
                            tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 504);
                            if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 504));
                            tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 505);
                            if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 505));
                            SpaziFileUniemens--;
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</AziendaTFR>");
                        }
                        swok = false;
                        // PrestazBancari follows the same rule as AziendaTFR, but for tag types
                        // 506 and 507.
                        if (recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 506) != null) swok = true;
                        if (recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 507) != null) swok = true;
                        if (swok)
                        {
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<PrestazBancari>");
                            SpaziFileUniemens++;
                            tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 506);
                            if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 506));
                            tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 507);
                            if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 507));
                            SpaziFileUniemens--;
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</PrestazBancari>");
                        }
                        // These are written in the order 510, 508, 509, not in numeric order, and
                        // this order carries into the file.
                        tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 510);
                        if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 510));
                        tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 508);
                        if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 508));
                        tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 509);
                        if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 509));
                    }
                }
                // A non-null but empty collection still writes an empty RappresentanzaSindacale
                // element.
                if (recorduniemensazienda.UniemensSindacati != null)
                {
                    fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<RappresentanzaSindacale>");
                    SpaziFileUniemens++;
                    foreach (var us in recorduniemensazienda.UniemensSindacati)
                    {
                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<ContrattoRS>");
                        SpaziFileUniemens++;
                        // AnnoMese must hold at least 6 characters, year then month. For example,
                        // "202403" becomes "2024-03". A shorter value makes Substring throw, and
                        // the block is left half written.
                        var st = us.AnnoMese.Substring(0, 4) + "-" + us.AnnoMese.Substring(4, 2);
                        ScriviCampoUniemens(fileuniemens, "AnnoMeseRS", st);
                        ScriviCampoUniemens(fileuniemens, "CodContrattoRS", us.CodiceContratto);
                        ScriviCampoUniemens(fileuniemens, "CodFederazSindRS", us.CodiceFederazione);
                        ScriviCampoUniemens(fileuniemens, "NumIscrittiRS", us.NumeroIscritti.ToString());
                        // A zero RSA count is left out, while NumIscrittiRS is always written,
                        // even when it is zero.
                        if (!us.NumeroIscrittiRSA.IsNullOrZero<short?>()) ScriviCampoUniemens(fileuniemens, "NumIscrittiRSA", us.NumeroIscrittiRSA.ToString());
                        SpaziFileUniemens--;
                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</ContrattoRS>");
                    }
                    SpaziFileUniemens--;
                    fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</RappresentanzaSindacale>");
                }
                // The totals block is always written, even when every earlier optional section was
                // skipped.
                fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<DatiQuadraturaRetrContr>");
                SpaziFileUniemens++;
                ScriviCampoUniemens(fileuniemens, "NumDenIndiv", recorduniemensazienda.NumeroDenuncieIndividuali.ToString());
                ScriviCampoUniemens(fileuniemens, "TotaleADebito", recorduniemensazienda.TotaleADebito.ToString());
                ScriviCampoUniemens(fileuniemens, "TotaleACredito", recorduniemensazienda.TotaleACredito.ToString());
                SpaziFileUniemens--;
                fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</DatiQuadraturaRetrContr>");
                // This closing tag is always DenunciaAziendale, whatever opening tag
                // tipodenunciaaziendale supplied.
                SpaziFileUniemens--;
                fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</DenunciaAziendale>");
            }
        }

        /// <summary>
        /// Writes each tag as an element whose name comes from the generation entry of the same
        /// Tipo. Each opening line must be matched by a closing line at the same depth, because
        /// SpaziFileUniemens is shared by every writer method and sets the indentation of all later
        /// lines.
        /// </summary>
        void ScriviTagUniemens(StreamWriter writer, IEnumerable<Model.Uniemenstag> ltuniemenstag)
        {
            foreach (Model.Uniemenstag tuniemenstag in ltuniemenstag)
            {
                Model.UniemensgenerazioneTAG uniemensgenerazione = LUniemensgenerazioneTAG.FirstOrDefault(z => z.Tipo == tuniemenstag.Tipo);

                // Indentation is three spaces per level below the first. At depth 1 there are no
                // spaces; at depth 3 there are six.
                writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<" + uniemensgenerazione.Descrizione + ">");
                SpaziFileUniemens += 1;

                // For Tipo 559 the tag content goes one level deeper, inside a CongCIGDAltre
                // element. That element is closed just before the outer tag, so the open and close
                // steps must stay in mirrored order.
                if (tuniemenstag.Tipo == 559) {
                    writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<CongCIGDAltre>");
                    SpaziFileUniemens += 1;
                    }

                ScriviCampoUniemens(writer, uniemensgenerazione.Causale, tuniemenstag.Causale);

                // For Tipo 015 the fields are written only when non-zero, while for 510 and 502
                // they are written whenever a value is present, even zero. The two tests are
                // different on purpose, so they should not be merged.
                if (tuniemenstag.Tipo == 015)
                {
                    if (!FunzioniNumeriche.IsNullOrZero(tuniemenstag.Valore))
                        ScriviCampoUniemens(writer, "NumGG", tuniemenstag.Valore.Value.ToString("0"));

                    if (!FunzioniNumeriche.IsNullOrZero(tuniemenstag.Imponibile))
                        ScriviCampoUniemens(writer, "AltroImponibile", ((Int32)tuniemenstag.Imponibile.Value).ToString());
                }

                if (tuniemenstag.Tipo == 510 || tuniemenstag.Tipo == 502)
                {
                    if (tuniemenstag.Valore.HasValue)
                        ScriviCampoUniemens(writer, "NumGG", tuniemenstag.Valore.Value.ToString("0"));

                    if (tuniemenstag.NumeroDipendenti.HasValue)
                        ScriviCampoUniemens(writer, "NumDip", tuniemenstag.NumeroDipendenti.Value.ToString("0"));

                    if (tuniemenstag.Imponibile.HasValue)
                        ScriviCampoUniemens(writer, "Retribuzione", tuniemenstag.Imponibile.Value.ToString("0"));
                }
                else
                {
                    // For Tipo 501 the employee count is written under the field name held in the
                    // generation's Importo. NumeroDipendenti must have a value here, or reading
                    // Value throws.
                    if (uniemensgenerazione.Importo != null && tuniemenstag.Tipo == 501)
                        ScriviCampoUniemens(writer, uniemensgenerazione.Importo, ((Int32)tuniemenstag.NumeroDipendenti.Value).ToString());
                }

                // This runs for every Tipo, including 501, so a 501 tag with an amount gets two
                // elements with the same field name.
                if (tuniemenstag.Importo.HasValue)
                    ScriviCampoUniemens(writer, uniemensgenerazione.Importo, tuniemenstag.Importo.ToString());

                // This closing step must match the opening at the top of the loop: same Tipo test
                // and reverse order. Otherwise the depth counter drifts and the closing tag lands
                // under the wrong parent.
                if (tuniemenstag.Tipo == 559)
                {
                    SpaziFileUniemens -= 1;
                    writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CongCIGDAltre>");
                }

                SpaziFileUniemens -= 1;
                writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</" + uniemensgenerazione.Descrizione + ">");
            }
        }

        void ScriviCampoUniemens(StreamWriter sw, string nomecampo, string informazione)
        {
            if (informazione == null) informazione = string.Empty;
            // Every value is upper-cased except the sender's company name, which keeps bridator
            // original case. A null value becomes an empty element rather than being skipped.
            if (nomecampo != "RagSocMittente") informazione = informazione.ToUpper();
            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<" + nomecampo + ">" + informazione + "</" + nomecampo + ">");
        }

        void ScriviCampoUniemens(StreamWriter sw, string nomecampo, string informazione, string nomeattributo, string attributo)
        {
            // An eight-character value with the DATA attribute is read as yyyyMMdd and rewritten
            // with dashes: 20240131 becomes 2024-01-31. Values of any other length pass through
            // unchanged and are not upper-cased.
            if (attributo == "DATA" && informazione.Length == 8)
                informazione = informazione.Substring(0, 4) + "-" + informazione.Substring(4, 2)
                    + "-" + informazione.Substring(6, 2);

            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<" + nomecampo +
                         " " + nomeattributo + "=\"" + attributo + "\">" + informazione + "</" + nomecampo + ">");
        }

        void CIGUniemensAzienda()
        {
            // The type list is filled once and then reused on later visits.
            if (LUniemensCIGAziendaTipo == null)
            {
                LUniemensCIGAziendaTipo = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                LUniemensCIGAziendaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "O", Descrizione = "Ordinaria" });
                LUniemensCIGAziendaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Straordinaria" });
                LUniemensCIGAziendaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Solidarietà" });
                LUniemensCIGAziendaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "D", Descrizione = "Deroga" });
                LUniemensCIGAziendaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "F", Descrizione = "FondoSol" });
            }

            InfoPage.VediPage<UCUniemensCIGAzienda>(ListaUC, this);
        }

        void StampaDMUniemensAzienda()
        {
            CalcoliMensili.DataAccess.CalcoliMensiliProvider cmprovider = new CalcoliMensili.DataAccess.CalcoliMensiliProvider();
            CalcoliMensili.VVModel.CalcoliMensiliVVM cmvvmCalcoli = new CalcoliMensili.VVModel.CalcoliMensiliVVM(cmprovider);
            CalcoliMensili.Model.Posizioni inps = new CalcoliMensili.Model.Posizioni();
            inps.Dipendenti = new ObservableCollection<CalcoliMensili.Model.Uniemensdipendenti>();
            inps.Denuncia = new CalcoliMensili.Model.Uniemensazienda();
            inps.Denuncia.ForzaAziendale = UniemensAziendaCorrente.ForzaAziendale;
            inps.Denuncia.Tags = new ObservableCollection<CalcoliMensili.Model.Uniemenstag>();

            LUniemensDebitoCredito = provider.GetUniemensTag(1, UniemensAziendaCorrente.Id);
            foreach (Model.Uniemenstag utag in LUniemensDebitoCredito)
            {
                CalcoliMensili.Model.Uniemenstag ctag = new CalcoliMensili.Model.Uniemenstag();
                Libreria.GestioneDB.CopiaProprieta(utag, ctag);
                inps.Denuncia.Tags.Add(ctag);
            }

            ObservableCollection<Model.Uniemenscigazienda> lcig = provider.GetUniemensCIGAzienda(UniemensAziendaCorrente.Id);
            // UniemensCIGAzienda is created only when there are authorisations, so it stays unset
            // for positions without any.
            if (lcig.Count() > 0)
            {
                inps.Denuncia.UniemensCIGAzienda = new ObservableCollection<CalcoliMensili.Model.Uniemenscigazienda>();
            }
            foreach (Model.Uniemenscigazienda ucig in lcig)
            {
                CalcoliMensili.Model.Uniemenscigazienda ccig = new CalcoliMensili.Model.Uniemenscigazienda();
                Libreria.GestioneDB.CopiaProprieta(ucig, ccig);
                ccig.Tags = new ObservableCollection<CalcoliMensili.Model.Uniemenstag>();
                inps.Denuncia.UniemensCIGAzienda.Add(ccig);
            }

            // Employees are loaded for the position and the current month, with their tags,
            // variations and extra info. Each one is copied into the separate calculation model,
            // so the totals work on copies.
            inps.ListaCodiciFiscali = new List<string>();
            ObservableCollection<Uniemensdipendenti> ldipendenti = provider.GetUniemensDipendentiCompleto(AziendeEntiCorrente.Id, (Int16)AnnoCorrente, (Byte)MeseCorrente);
            foreach (Model.Uniemensdipendenti udip in ldipendenti)
            {
                inps.ListaCodiciFiscali.Add(udip.CodiceFiscale);
                CalcoliMensili.Model.Uniemensdipendenti cdip = new CalcoliMensili.Model.Uniemensdipendenti();
                Libreria.GestioneDB.CopiaProprieta(udip, cdip);
                cdip.Tags = new ObservableCollection<CalcoliMensili.Model.Uniemenstag>();
                foreach (Model.Uniemenstag utag in udip.UniemensTag)
                {
                    CalcoliMensili.Model.Uniemenstag ctag = new CalcoliMensili.Model.Uniemenstag();
                    Libreria.GestioneDB.CopiaProprieta(utag, ctag);
                    cdip.Tags.Add(ctag);
                }
                cdip.Variazioni = new ObservableCollection<CalcoliMensili.Model.Uniemensvariazioni>();
                foreach (Model.Uniemensvariazioni uvariazione in udip.Variazioni)
                {
                    CalcoliMensili.Model.Uniemensvariazioni cvariazione = new CalcoliMensili.Model.Uniemensvariazioni();
                    Libreria.GestioneDB.CopiaProprieta(uvariazione, cvariazione);
                    cdip.Variazioni.Add(cvariazione);
                }
                cdip.InfoAgg = new ObservableCollection<CalcoliMensili.Model.Uniemensinfoagg>();
                foreach (Uniemensinfoagg uinfoagg in udip.InfoAgg)
                {
                    CalcoliMensili.Model.Uniemensinfoagg cinfoagg = new CalcoliMensili.Model.Uniemensinfoagg();
                    Libreria.GestioneDB.CopiaProprieta(uinfoagg, cinfoagg);
                    cdip.InfoAgg.Add(cinfoagg);
                }
                inps.Dipendenti.Add(cdip);
            }
            // This flag is cleared before the totals are computed.
            cmvvmCalcoli.swCalcolaTotaliPosizione = false;
            cmvvmCalcoli.CalcolaTotaliPosizione(inps, AnnoCorrente, MeseCorrente, false);

            ObservableCollection<Model.StampaDM> ldm = new ObservableCollection<Model.StampaDM>();
            // The summary is built only when the monthly totals produced detail rows. With none,
            // nothing is printed and no dialog opens.
            if (inps.ListaDettagliodm.Count() > 0)
            {
                decimal debitototale;
                debitototale = 0;
                decimal creditototale;
                creditototale = 0;
                Int32 rigo = 0;
                // Quadro B rows take line numbers first and Quadro D rows continue the same count.
                // The lookup by Rigo always creates a new line here, because rigo keeps
                // increasing, so debit and credit never share a line.
                foreach (CalcoliMensili.Model.Dettagliodm ddm in inps.ListaDettagliodm.Where(z => z.Quadro == "B"))
                {
                    rigo += 1;
                    Model.StampaDM stampadm = ldm.FirstOrDefault(z => z.Rigo == rigo);
                    if (stampadm == null)
                    {
                        stampadm = new Model.StampaDM();
                        stampadm.Rigo = rigo;
                        ldm.Add(stampadm);
                    }
                    stampadm.Codice = ddm.Codice;
                    stampadm.Qualifica = ddm.Qualifica;
                    stampadm.TipoContribuzione = ddm.TipoContribuzione;
                    stampadm.NumeroDipendenti = ddm.Dipendenti;
                    stampadm.NumeroGiornate = ddm.Valore;
                    stampadm.Retribuzioni = (decimal)ddm.Imponibile;
                    stampadm.Debito = ddm.ImportoDebito;
                    stampadm.Aliquota = ddm.Aliquota;
                    // The totals add Importo, not the ImportoDebito and ImportoCredito values
                    // shown on each line, so the printed balance follows Importo.
                    debitototale += ddm.Importo;
                }
                foreach (CalcoliMensili.Model.Dettagliodm ddm in inps.ListaDettagliodm.Where(z => z.Quadro == "D"))
                {
                    rigo += 1;
                    Model.StampaDM stampadm = ldm.FirstOrDefault(z => z.Rigo == rigo);
                    if (stampadm == null)
                    {
                        stampadm = new Model.StampaDM();
                        stampadm.Rigo = rigo;
                        ldm.Add(stampadm);
                    }
                    stampadm.Codice = ddm.Codice;
                    stampadm.Credito = ddm.ImportoCredito;
                    creditototale += ddm.Importo;
                }

                // Lines are re-sorted by code, qualification and contribution type, so the final
                // print order can differ from the Rigo numbering.
                ldm = new ObservableCollection<StampaDM>(ldm.OrderBy(x => x.Codice).ThenBy(x => x.Qualifica).ThenBy(x => x.TipoContribuzione));

                List<ParametriReport> parametri = new List<ParametriReport>();

                ParametriReport param = new ParametriReport();
                param.Nome = "Intestazione";
                param.Valore = "Stampa DM10 azienda " + AziendaCorrente.RagionprineVane + " Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                parametri.Add(param);

                ParametriReport param1 = new ParametriReport();
                param1.Nome = "Intestazione1";
                param1.Valore = "Matricola azienda " + AziendeEntiCorrente.Matricola + " Codice Fiscale " + AziendaCorrente.CodiceFiscale + " Numero dipendenti " + UniemensAziendaCorrente.NumeroLavoratori.ToString();
                parametri.Add(param1);

                ParametriReport param2 = new ParametriReport();
                param2.Nome = "Intestazione2";
                // Only the difference is shown, rounded to two decimals. With debit 1500 and
                // credit 1700 the text is a credit of 200. Equal totals show as a debit of 0.
                if (creditototale > debitototale)
                    param2.Valore = "Saldo a credito del datore di lavoro :" + Math.Round(creditototale - debitototale, 2).ToString();
                else
                    param2.Valore = "Saldo a debito del datore di lavoro :" + Math.Round(debitototale - creditototale, 2).ToString();
                parametri.Add(param2);

                ElsatixRepo repo = new ElsatixRepo("Uniemens", ldm, "UniemensStampaDM.rdlc", parametri);
                // The export folder uses a four-digit company code and a yyyyMM period: company
                // 12, March 2024 gives "Azienda 0012\202403".
                repo.PathExport = "Azienda " + AziendaCorrente.Codice.ToString("0000") + "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                repo.NomeExport = "DM posizione " + AziendeEntiCorrente.Matricola;
                repo.ShowDialog();
            }
        }

        void AggiornaUniemensAzienda()
        {
            provider.AggiornaUniemensAzienda(UniemensAziendaCorrente);
            Esci();
        }

        void CancellaUniemensAzienda()
        {
            // The confirmation dialog defaults to No, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                        MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaUniemensAzienda(UniemensAziendaCorrente);
            Esci();
        }

        public void CaricaUniemensCIGAziende()
        {
            LUniemensCIGAzienda = provider.GetUniemensCIGAzienda(UniemensAziendaCorrente.Id);
        }

        public void VediPageUniemensCIGAziendaDettaglio()
        {
            InfoPage.VediPage<UCUniemensCIGAziendaDettaglio>(ListaUC, this);
        }

        public void GestioneSindacatiUniemensAzienda()
        {
            InfoPage.VediPage<UCUniemensSindacatiVisualizza>(ListaUC, this);
        }

        void NuovoUniemensAziendaCIG()
        {
            UniemensCIGAziendaCorrente = new Uniemenscigazienda();
            // A new authorisation defaults to type O, the first entry in the type list, and is
            // tied to the current declaration.
            UniemensCIGAziendaCorrente.Tipo = "O";
            UniemensCIGAziendaCorrente.IdUniemensAzienda = UniemensAziendaCorrente.Id;
            InfoPage.VediPage<UCUniemensCIGAziendaDettaglio>(ListaUC, this);
        }

        bool CanAggiornaUniemensAziendaCIG()
        {
            if (UniemensCIGAziendaCorrente == null) return false;
            else
                return !string.IsNullOrEmpty(UniemensCIGAziendaCorrente.NumeroAutorizzazione) && UniemensCIGAziendaCorrente.NumeroAutorizzazione.Length == 12;

        }

        void AggiornaUniemensAziendaCIG()
        {
            provider.AggiornaUniemensAziendaCIG(UniemensCIGAziendaCorrente);
            Esci();
        }

        void CancellaUniemensAziendaCIG()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                                MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaUniemensAziendaCIG(UniemensCIGAziendaCorrente);
            Esci();
        }

        void DipendentiUniemens()
        {
            AziendaCorrente.swUniemensPosAgri = false;
            // If no position is selected, the company's first one is used, when the company has
            // any.
            if (AziendeEntiCorrente == null && AziendaCorrente.AziendeEnti != null) AziendeEntiCorrente = AziendaCorrente.AziendeEnti.FirstOrDefault();

            InfoPage.VediPage<UCUniemensDipendentiVisualizza>(ListaUC, this);
        }

        void DipendentiUniemens41()
        {
            AziendaCorrente.swUniemensPosAgri = false;
            if (AziendeEntiCorrente == null && AziendaCorrente.AziendeEnti != null) AziendeEntiCorrente = AziendaCorrente.AziendeEnti.FirstOrDefault();

            InfoPage.VediPage<UCUniemensDipendenti41Visualizza>(ListaUC, this);
        }

        void CollaboratoriUniemens()
        {
            InfoPage.VediPage<UCUniemensCollaboratoriVisualizza>(ListaUC, this);
        }

        bool ListaUniemensdipFiltroDati(object item)
        {
            Uniemensdipendenti dip = (Uniemensdipendenti)item;
            // An empty filter matches every employee. Otherwise the match ignores case and looks
            // for the text anywhere in the name.
            if (dip == null) return false;
            else if (DescrizioneUniemensFiltro != null && !string.IsNullOrEmpty(DescrizioneUniemensFiltro))
                return dip.NomeDipendente.ToUpper().Contains(DescrizioneUniemensFiltro.ToUpper());
            else
                return true;
        }

        public void CaricaUniemensdipendenti(bool swuniemenssr41)
        {
            if (AziendeEntiCorrente != null)
            {
                LUniemensDipendenti = provider.GetUniemensDipendenti(AziendeEntiCorrente.Id, (Int16)AnnoCorrente, (Byte)MeseCorrente, swuniemenssr41);
                LUniemensDipendentiView = CollectionViewSource.GetDefaultView(LUniemensDipendenti);
            }
        }

        void CaricaEventiperSettimana()
        {
            LUniemenssettimane = provider.GetUniemensSettimane(UniemensDipendentiCorrente.Id);
            if (LUniemenssettimane == null) return;

            // Adds up the credit differences per event code, but only for rows with Settimana 0. A
            // missing value counts as zero. For example, two rows for the same code with 3 and 4
            // give one entry, "code-7".
            Dictionary<string, Int32> diffaccredito = new Dictionary<string, Int32>();
            LEventiSettimana1 = new ObservableCollection<string>();
            LEventiSettimana2 = new ObservableCollection<string>();
            LEventiSettimana3 = new ObservableCollection<string>();
            LEventiSettimana4 = new ObservableCollection<string>();
            LEventiSettimana5 = new ObservableCollection<string>();
            LEventiSettimana6 = new ObservableCollection<string>();
            LEventiSettimanaDiffAccredito = new ObservableCollection<string>();

            ObservableCollection<ModelRicerca> lsettimane = CaricaSettimanedaUniemens(UniemensDipendentiCorrente);
            Int32 numerosettimanapagata = 0;
            // The n-th paid week goes into the field leventisettimana n, found by reflection. A
            // field must exist for every week number the loop can reach, up to six, or GetField
            // returns null and the call fails.
            foreach (ModelRicerca item in lsettimane)
            {
                numerosettimanapagata += 1;
                // Convert.ToByte throws if a week code is not numeric or falls outside 0–255.
                IEnumerable<Uniemenssettimane> lriga = LUniemenssettimane.Where(z => z.Settimana == Convert.ToByte(item.Codice));
                foreach (Uniemenssettimane sett in lriga)
                    CaricaListaEventiSettimana("leventisettimana" + numerosettimanapagata.ToString(), sett.CodiceEvento);
            }

            foreach (Uniemenssettimane sett in LUniemenssettimane)
            {
                if (sett.Settimana == 0)
                {
                    Int32 valore = 0;
                    if (sett.DifferenzeAccredito.HasValue) valore = (Int32)sett.DifferenzeAccredito;

                    if (diffaccredito.ContainsKey(sett.CodiceEvento))
                        diffaccredito[sett.CodiceEvento] = diffaccredito[sett.CodiceEvento] + valore;
                    else
                        diffaccredito.Add(sett.CodiceEvento, valore);
                }
            }

            if (diffaccredito.Count > 0)
            {
                foreach (var item in diffaccredito)
                    LEventiSettimanaDiffAccredito.Add(item.Key + "-" + item.Value.ToString());
            }
        }

        void CaricaListaEventiSettimana(string lista, string campo)
        {
            // The field is looked up by bridator exact name, so renaming a leventisettimanaN field
            // breaks this silently at compile time and fails only at runtime.
            FieldInfo fi = this.GetType().
            GetField(lista, BindingFlags.NonPublic
            | BindingFlags.Instance
            | BindingFlags.Static
            | BindingFlags.Public);

            MethodInfo method = fi.FieldType.GetMethod("Add");
            object[] parametro = new object[]
                {
                campo
                };

            method.Invoke(fi.GetValue(this), parametro);
        }

        void CaricaEventiperGiorno()
        {
            LUniemensGiorno = provider.GetUniemensGiorno(UniemensDipendentiCorrente.Id);
        }

        bool CanNuovoUniemensdip()
        {
            if (AziendaCorrente == null) return false;
            return AziendaCorrente.AziendeEnti != null;
        }

        void NuovoUniemensdip()
        {
            DateTime datadefault = new DateTime(AnnoCorrente, MeseCorrente, 1);
            LDipendenti = provider.GetDipendenti(AziendeEntiCorrente.Id, datadefault, false);
            ObservableCollection<ModelRicerca> lmodel = new ObservableCollection<ModelRicerca>();
            foreach (Uniemensdipendenti dip in LDipendenti)
                lmodel.Add(new ModelRicerca { Codice = dip.IdRapportiLavoroVarianti.ToString(), Descrizione = dip.NomeDipendente });

            IUniemensModalDialogHost host = new UCUniemensModelDialogHost(lmodel);
            host.Title = "Seleziona un dipendente";
            host.Show(DialogClosedDipendenti);
        }

        void DialogClosedDipendenti(IUniemensModalDialogHost dialogHost)
        {
            string iddipendente = ((UCUniemensModelDialog)dialogHost.HostedContent).ValoreRitorno;
            if (string.IsNullOrEmpty(iddipendente)) return;

            // The id comes back as text from the selection dialog. FirstOrDefault returns null if
            // no row matches, and the next line would then fail.
            UniemensDipendentiCorrente = LDipendenti.FirstOrDefault(z => z.IdRapportiLavoroVarianti == Convert.ToInt32(iddipendente));
            UniemensDipendentiCorrente.Anno = (Int16)AnnoCorrente;
            UniemensDipendentiCorrente.Mese = (Byte)MeseCorrente;
            VediPageUniemensdip(false);
        }

        public void VediPageUniemensdip(bool swuniemenssr41)
        {
            // The period runs from the first to the last day of the current month. For a new
            // record it is narrowed to the hiring and termination dates before the week range is
            // worked out.
            DateTime datastart = new DateTime(AnnoCorrente, MeseCorrente, 1);
            DateTime datafine = datastart.AddMonths(1).AddDays(-1);
            StackPanelBoolProperty = true;
            // Id 0 means the record is not saved yet. It is rejected if the list already holds the
            // same tax code with the same three qualifications.
            if (UniemensDipendentiCorrente.Id == 0)
            {
                if (LUniemensDipendenti != null && UniemensDipendentiCorrente.Id == 0)
                {
                    if (LUniemensDipendenti.FirstOrDefault(z => z.CodiceFiscale == UniemensDipendentiCorrente.CodiceFiscale && z.Qualifica1 == UniemensDipendentiCorrente.Qualifica1 &&
                        z.Qualifica2 == UniemensDipendentiCorrente.Qualifica2 && z.Qualifica3 == UniemensDipendentiCorrente.Qualifica3) != null)
                    {
                        MessageBox.Show("Attenzione questo dipendente risulta già caricato.", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                }

                if (datastart < UniemensDipendentiCorrente.DataAssunzione)
                    datastart = (DateTime)UniemensDipendentiCorrente.DataAssunzione;

                if (UniemensDipendentiCorrente.DataCessazione != null && datafine > UniemensDipendentiCorrente.DataCessazione)
                    datafine = (DateTime)UniemensDipendentiCorrente.DataCessazione;

                // New records start with the minimum-wage check on and the zero-taxable override
                // off. Saved records are reloaded instead.
                UniemensDipendentiCorrente.swRispettoMinimale = true;
                UniemensDipendentiCorrente.swForzaturaImponibileZero = false;

                StackPanelBoolProperty = false;
            }
            else
                UniemensDipendentiCorrente = provider.GetUniemensDipendente(UniemensDipendentiCorrente);

            UniemensDipendentiCorrenteSettimanaInizio = LibreriaPaghe.Varie.SettimanaEmens(datastart);
            UniemensDipendentiCorrenteSettimanaFine = LibreriaPaghe.Varie.SettimanaEmens(datafine);
            if (!swuniemenssr41)
                InfoPage.VediPage<UCUniemensDipendenti>(ListaUC, this);
            else
                InfoPage.VediPage<UCUniemensDipendenti41>(ListaUC, this);
        }

        void DenunciaAziendaleUniemensdip()
        {
            // If no declaration exists for the position and month, an empty one is created and
            // saved at once, so the page always has a stored record.
            UniemensAziendaCorrente = provider.GetUniemensAzienda(AziendeEntiCorrente.Id, (Int16)AnnoCorrente, (Byte)MeseCorrente);
            if (UniemensAziendaCorrente == null)
            {
                UniemensAziendaCorrente = new Uniemensazienda();
                UniemensAziendaCorrente.IdAziendeEnti = AziendeEntiCorrente.Id;
                UniemensAziendaCorrente.Anno = (Int16)AnnoCorrente;
                UniemensAziendaCorrente.Mese = (Byte)MeseCorrente;
                provider.AggiornaUniemensAzienda(UniemensAziendaCorrente);
            }
            InfoPage.VediPage<UCUniemensAzienda>(ListaUC, this);
        }

        void AggiornaUniemensdip()
        {
            provider.AggiornaUniemensdip(UniemensDipendentiCorrente);

            UserControl uc = ListaUC.Peek();
            // The detail panel is shown again only when the top page is the standard employee
            // view.
            if (uc is UCUniemensDipendenti)
            {
                StackPanelBoolProperty = true;
                Pannello.Visibility = Visibility.Visible;
            }
        }

        bool CanAggiornaUniemensdip()
        {
            if (UniemensDipendentiCorrente == null) return false;
            else
                return (!string.IsNullOrEmpty(UniemensDipendentiCorrente.Qualifica1) || UniemensDipendentiCorrente.Aliquota != null && UniemensDipendentiCorrente.Aliquota != 0);
        }

        private void NuovoUniemensMesePrec()
        {
            UniemensMesePrecCorrente = new Uniemensmeseprec();
            UniemensMesePrecCorrente.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
            InputBox finput = new InputBox("Impostare il mese nel formato AAAA-MM", TipoTexbox.Normale, 7);
            finput.ShowDialog();
            if (finput == null || finput.Valore == null) return;
            string valore = finput.Valore.ToString();
            if (string.IsNullOrEmpty(valore)) return;         
            // The format must be "AAAA-MM": year in characters 0-3 and month in 5-6. Non-numeric
            // parts make the Convert calls below throw.
            if (valore.Length < 7)
            {
                MessageBox.Show("Verificare il formato del mese inserito", InfoGlobali.TitoloMessaggio);
                return;
            }
            byte wmese = Convert.ToByte(valore.Substring(5, 2));
            short wanno = Convert.ToInt16(valore.Substring(0, 4));

            // Only the month is range-checked; the year is parsed but not used further.
            if (wmese < 1 || wmese > 12)
            {
                MessageBox.Show("Verificare il formato del mese inserito", InfoGlobali.TitoloMessaggio);
                return;
            }
            // The record only gets AnnoMese here; saving happens later from the detail page.
            UniemensMesePrecCorrente.AnnoMese = valore;
            VediPageUniemensdipendenteMesePrecente();
        }

        private void AggiornaUniemensdipMesePrec()
        {
            provider.AggiornaUniemensdipMesePrec(UniemensMesePrecCorrente);
            Esci();
        }
        private void CancellaUniemensdipMesePrec()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaUniemensdipMesePrec(UniemensMesePrecCorrente);
            Esci();
        }

        private bool CanCancellaUniemensdipMesePrec()
        {
            if (UniemensMesePrecCorrente == null) return false;
            return UniemensMesePrecCorrente.Id != 0;
        }

        private void AggSettUniemensdipMesePrec()
        {
            TipoOperazSettimane = 7;
            ObservableCollection<ModelRicerca> listaddt = new ObservableCollection<ModelRicerca>(); ;
            DateTime wpmese = DateTime.MinValue;
            DateTime wdmese = DateTime.MinValue;
            int vecchiasett = 0;
            int nuovasett = 0;
            // The month comes from the stored "AAAA-MM" text, but the year is AnnoCorrente, not
            // the year in that text.
            byte wmese = Convert.ToByte(UniemensMesePrecCorrente.AnnoMese.Substring(5, 2));
            wpmese = new DateTime(AnnoCorrente, wmese, 1);
            // The last day of the month is the first day of the next month minus one; for February
            // 2024 that is 29 February.
            wdmese = wpmese.AddMonths(1).AddDays(-1);
            vecchiasett = LibreriaPaghe.Varie.SettimanaEmens(wpmese);
            nuovasett = LibreriaPaghe.Varie.SettimanaEmens(wdmese);

            // Offers every week number from the one holding day 1 to the one holding the last day,
            // using LibreriaPaghe.Varie.SettimanaEmens numbering.
            for (int i = vecchiasett; i <= nuovasett; i++) listaddt.Add(new ModelRicerca() { Codice = i.ToString(), Descrizione = "Settimana " + i });

            CaricaDialogRicerca(listaddt, "Seleziona una settimana da aggiungere");

        }
        private void CancSettUniemensdipMesePrec()
        {
            TipoOperazSettimane = 8;
            CaricaDialogRicerca(CaricaSettimanedaUniemens(UniemensMesePrecCorrente), "Seleziona una settimana da cancellare");
        }
        private bool CanCancSettUniemensdipMesePrec()
        {
            if (UniemensMesePrecCorrente == null) return false;
            return UniemensMesePrecCorrente.Id != 0;
        }

        private void AggEventiUniemensdipMesePrec()
        {
            TipoOperazSettimane = 9;
            VerificaEventiUniemens(UniemensMesePrecCorrente);
        }

        private bool CanAggEventiUniemensdipMesePrec()
        {
            if (UniemensMesePrecCorrente == null) return false;
            return UniemensMesePrecCorrente.Id != 0;
        }


        private void CancEventiUniemensdipMesePrec() 
        {
            TipoOperazSettimane = 12;
            ObservableCollection<ModelRicerca> listaddt = new ObservableCollection<ModelRicerca>();
            // Lists the event codes of the week held in SettimanaperEvento. Value 12 in
            // TipoOperazSettimane marks the result as an event to delete.
            foreach (Uniemenssettimane wuni in LUniemenssettimaneMP.Where(z => z.Settimana == SettimanaperEvento)) listaddt.Add(new ModelRicerca { Codice = wuni.CodiceEvento });
            if (listaddt.Count == 0)
            {
                MessageBox.Show("Non esistono eventi per questa settimana", InfoGlobali.TitoloMessaggio);
                return;
            }
            CaricaDialogRicerca(listaddt, "Seleziona un evento da cancellare");
        }

        private bool CanCancEventiUniemensdipMesePrec()
        {
            if (UniemensMesePrecCorrente == null) return false;
            return UniemensMesePrecCorrente.Id != 0;
        }


        public void CambiaTipoCoperturaSettimanaMesePre(Controlli.TextBox txt)
        {

            // The TextBox Tag holds the property name, for example a TipoCoperturaN property of
            // the previous-month record.
            PropertyInfo wproperty = UniemensMesePrecCorrente.GetType().GetProperty(txt.Tag.ToString());
            string wvaloreprima = wproperty.GetValue(UniemensMesePrecCorrente, null).ToString();
            InputBox finput = new InputBox("Inserisci il tipo di copertura", wvaloreprima, TipoTexbox.Normale, 1);

            finput.ShowDialog();
            if (finput == null || string.IsNullOrEmpty(wproperty.ToString())) return;

            string valore = finput.Valore.ToString();

            // Coverage codes accepted are only 0, 1, 2 and X; any other entry is ignored.
            if (valore != "0" && valore != "1" && valore != "2" && valore != "X") return;
            if (wvaloreprima != valore)
            {
                wproperty.SetValue(UniemensMesePrecCorrente, valore, null);
                // Saving also calls Esci, so the page closes after a change.
                AggiornaUniemensdipMesePrec();
                Pannello.Visibility = Visibility.Collapsed;
            }
        }

        /// <summary>
        /// Verifica la matrice delle settimane aggiungendo la settimana o cancellandola.
        /// Matrice settimana-codice (X,0,1,2)
        /// </summary>
        /// <param name="settimana">Settimana da aggiungere o cancellare</param>
        private void VerificaSettimaneMesePrec(byte settimana)
        {
            // Collects the filled week slots of the header as week number to coverage code. A week
            // number repeated in two slots would make Add throw ArgumentException.
            Dictionary<byte, string> wsettper = new Dictionary<byte, string>();
            for (int i = 1; i <= 6; i++)
            {
                byte wsett = 0;
                string wcodice = string.Empty;
                PropertyInfo wproperty = UniemensMesePrecCorrente.GetType().GetProperty("Settimana" + i.ToString());
                if (wproperty.GetValue(UniemensMesePrecCorrente, null) != null) wsett = (byte)wproperty.GetValue(UniemensMesePrecCorrente, null);
                wproperty = UniemensMesePrecCorrente.GetType().GetProperty("TipoCopertura" + i.ToString());
                if (wproperty.GetValue(UniemensMesePrecCorrente, null) != null) wcodice = (string)wproperty.GetValue(UniemensMesePrecCorrente, null);
                // Slots with week 0 (empty) are skipped. A null coverage code leaves wcodice as
                // string.Empty, so it still passes the null check here.
                if (wsett != 0 && wcodice != null) wsettper.Add(wsett, wcodice);
            }

            // Value 7 is set by AggSettUniemensdipMesePrec (add a week); any other value takes the
            // delete path.
            if (TipoOperazSettimane == 7)
            {
                if (wsettper.ContainsKey(settimana))
                {
                    MessageBox.Show("Attenzione settimana già esistente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                // A newly added week starts with coverage code "X".
                wsettper.Add(settimana, "X");
            }
            else
            {
                if (MessageBox.Show("Confermi la cancellazione delle settimana e di tutti gli eventi associati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                wsettper.Remove(settimana);
                // Deleting a week also deletes bridator stored events in the database, as the
                // confirmation message says.
                provider.CancellaUniemensdipMesePrecSettimana(UniemensMesePrecCorrente.Id, settimana);
            }
            //Azzera le settimane nella testata
            for (int i = 1; i <= 6; i++)
            {
                PropertyInfo wproperty = UniemensMesePrecCorrente.GetType().GetProperty("Settimana" + i.ToString());
                wproperty.SetValue(UniemensMesePrecCorrente, null, null);
                wproperty = UniemensMesePrecCorrente.GetType().GetProperty("TipoCopertura" + i.ToString());
                wproperty.SetValue(UniemensMesePrecCorrente, string.Empty, null);
            }
            //Riscrive le settimane nella testata
            var wordkeyval = wsettper.OrderBy<KeyValuePair<byte, string>, byte>(entry => { return entry.Key; });
            int j = 1;
            foreach (KeyValuePair<byte, string> win in wordkeyval)
            {
                PropertyInfo wproperty = UniemensMesePrecCorrente.GetType().GetProperty("Settimana" + j.ToString());
                wproperty.SetValue(UniemensMesePrecCorrente, win.Key, null);
                wproperty = UniemensMesePrecCorrente.GetType().GetProperty("TipoCopertura" + j.ToString());
                wproperty.SetValue(UniemensMesePrecCorrente, win.Value, null);
                j++;
            }
            provider.AggiornaUniemensdipMesePrec(UniemensMesePrecCorrente);
            
            // Reloads the event lists so they match the renumbered slots.
            CaricaEventiperSettimanaMesePrec();
        }

        private void CaricaEventiperSettimanaMesePrec()
        {
            LUniemenssettimaneMP = provider.GetUniemensSettimaneMesePrec(UniemensMesePrecCorrente.Id);
            if (LUniemenssettimaneMP == null) return;
            Dictionary<string, int> diffaccreddaaggiungere = new Dictionary<string, int>();
            LEventiSettimanaMP1 = new ObservableCollection<string>();
            LEventiSettimanaMP2 = new ObservableCollection<string>();
            LEventiSettimanaMP3 = new ObservableCollection<string>();
            LEventiSettimanaMP4 = new ObservableCollection<string>();
            LEventiSettimanaMP5 = new ObservableCollection<string>();
            LEventiSettimanaMP6 = new ObservableCollection<string>();
            LEventiSettimanaDiffAccreditoMP = new ObservableCollection<string>();
            // List position t matches the header slot, so the events of slot 1 go into
            // LEventiSettimanaMP1 and so on; CaricaListaEventiSettimana finds the target list by
            // this lowercase name.
            ObservableCollection<ModelRicerca> listaelenco = CaricaSettimanedaUniemens(UniemensMesePrecCorrente);
            int t = 0;
            foreach (ModelRicerca win in listaelenco)
            {
                t++;
                IEnumerable<Uniemenssettimane> wuni = LUniemenssettimaneMP.Where(z => z.Settimana == Convert.ToByte(win.Codice));
                foreach (Uniemenssettimane w in wuni) CaricaListaEventiSettimana("leventisettimanamp" + t.ToString(), w.CodiceEvento);
            }

            // Rows with Settimana 0 hold credit differences rather than weekly events. They are
            // summed per event code, so two rows with 3 and 5 for the same code show as "CODE-8".
            foreach (Uniemenssettimane w in LUniemenssettimaneMP)
            {
                if (w.Settimana == 0)
                {
                    // DifferenzeAccredito.Value throws if a week-0 row has a null value.
                    if (diffaccreddaaggiungere.ContainsKey(w.CodiceEvento)) diffaccreddaaggiungere[w.CodiceEvento] = diffaccreddaaggiungere[w.CodiceEvento] + w.DifferenzeAccredito.Value;
                    else diffaccreddaaggiungere.Add(w.CodiceEvento, (int)w.DifferenzeAccredito.Value);
                }
            }

            if (diffaccreddaaggiungere.Count > 0)
            {
                foreach (KeyValuePair<string, int> w in diffaccreddaaggiungere) LEventiSettimanaDiffAccreditoMP.Add(w.Key + "-" + w.Value.ToString());
            }
        }

        private int ModificaEventiUniemensdipMesePrec(string parameter)
        {
            if (string.IsNullOrEmpty(parameter)) return 0;
            string messaggio = "Imposta la differenza di accredito";
            // For codes MB1 to MB5 the value is credit weeks times 100, so 2.5 weeks is entered as
            // 250.
            if (parameter == "MB1" || parameter == "MB2" || parameter == "MB3" || parameter == "MB4" || parameter == "MB5") messaggio = "Imposta le settimane accredito (x 100)";
            // The parameter has the form "EVENT-value", as built in
            // CaricaEventiperSettimanaMesePrec. With no "-", posiz is 0 and Substring(0, -1)
            // throws.
            int posiz = parameter.IndexOf("-") + 1;
            string evento = parameter.Substring(0, posiz - 1);
            object valore = parameter.Substring(posiz, parameter.Length - posiz);

            InputBox finput = new InputBox(messaggio, valore, TipoTexbox.DecimaleSEIvalore, 30);
            if (!finput.ShowDialog()) return 0;
            if (finput.Valore == null) return 0;

            Uniemenssettimane wuninew = new Uniemenssettimane();
            wuninew.IdUniemensmeseprec = UniemensMesePrecCorrente.Id;
            wuninew.Settimana = 0;
            wuninew.CodiceEvento = evento;
            // Convert.ToInt16 throws on values outside -32768..32767.
            wuninew.DifferenzeAccredito = Convert.ToInt16(finput.Valore);

            // The existing week-0 row for this event is always deleted first. A new one is written
            // only when the value is above zero, so entering 0 or a negative value removes the
            // difference.
            provider.CancellaUniemensdipMesePrecSettimanaEvento(wuninew);
            if (wuninew.DifferenzeAccredito > 0)
            {
                provider.AggiornaUniemensdipMesePrecSettimana(wuninew);
            }
            CaricaEventiperSettimanaMesePrec();
            return 0;
        }

        private int AutorizCIGUniemensdip(string parameter)
        {
            StackPanelBoolProperty = false;
            Pannello.Visibility = Visibility.Collapsed;
            UniemensAutCIGCausale = parameter;
            InfoPage.VediPage<UCUniemensAutorizCIGVisualizza>(ListaUC, this);
            return 0;
        }
        public void CaricaUniemensdipAutorizCIG()
        {
            LUniemensAutorizCIG = provider.GetUniemensAutorizCIG(UniemensDipendentiCorrente.Id, UniemensAutCIGCausale);
        }
        private void NuovoUniemensdipAutorizCIG()
        {
            UniemensAutorizCIGCorrente = new Uniemensautorizcig();
            UniemensAutorizCIGCorrente.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
            UniemensAutorizCIGCorrente.Causale = UniemensAutCIGCausale;
            VediPageUniemensdipAutorizCIG();
        }
        private void AggiornaUniemensdipAutorizCIG()
        {
            provider.AggiornaUniemensdipAutorizCIG(UniemensAutorizCIGCorrente);
            Esci();
        }
        private bool CanAggiornaUniemensdipAutorizCIG()
        {
            if (UniemensAutorizCIGCorrente == null) return false;
            return !string.IsNullOrEmpty(UniemensAutorizCIGCorrente.NumeroAutorizzazione);
        }


        private void CancellaUniemensdipAutorizCIG()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaUniemensdipAutorizCIG(UniemensAutorizCIGCorrente);
            Esci();
         }

        private bool CanCancellaUniemensdipAutorizCIG()
        {
            if (UniemensAutorizCIGCorrente == null) return false;
            return UniemensAutorizCIGCorrente.Id != 0;
        }

        public void VediPageUniemensdipAutorizCIG()
        {
            InfoPage.VediPage<UCUniemensAutorizCIG>(ListaUC, this);
        }

        private bool ListaUniemensCollaboratoriFiltroDati(object item)
        {
            Uniemenscollaboratori wunicol = (Uniemenscollaboratori)item;
            if (wunicol == null) return false;
            // The search ignores case, so "ros" finds "ROSSI".
            if (DescrizioneCollaboratoriFiltro != null && !string.IsNullOrEmpty(DescrizioneCollaboratoriFiltro))
                return wunicol.NomeDipendente.ToUpper().Contains(DescrizioneCollaboratoriFiltro.ToUpper());
            return true;
        }


        public void CaricaUniemensCollaboratori()
        {
            LUniemensCollaboratori = provider.GetUniemensCollaboratori(AziendaCorrente.Id, (short)AnnoCorrente, (byte)MeseCorrente);
            LUniemensCollaboratoriView = CollectionViewSource.GetDefaultView(LUniemensCollaboratori);
        }
        private void NuovoUniemensCollaboratori()
        {
            // Only the employees active at the first day of the current month are offered.
            DateTime riferimento = new DateTime(AnnoCorrente, MeseCorrente, 1);
            LDipendenti = provider.GetDipendenti(AziendaCorrente.Id, riferimento, true);
            ObservableCollection<ModelRicerca> elenco = new ObservableCollection<ModelRicerca>();
            foreach (Uniemensdipendenti wuni in LDipendenti) elenco.Add(new ModelRicerca { Codice = wuni.IdRapportiLavoroVarianti.ToString(), Descrizione = wuni.NomeDipendente });
            IUniemensModalDialogHost dialogHost = new UCUniemensModelDialogHost(elenco);
            dialogHost.Title = "Seleziona un collaboratore";
            dialogHost.Show(DialogClosedCollaboratori);
        }

        private void DialogClosedCollaboratori(IUniemensModalDialogHost dialogHost)
        {
            string iddipendente = ((UCUniemensModelDialog)dialogHost.HostedContent).ValoreRitorno;
            if (string.IsNullOrEmpty(iddipendente)) return;
            // Matches on IdRapportiLavoroVarianti, the code put into the dialog list.
            // Convert.ToInt32 needs the return value to be a number.
            Uniemensdipendenti wuni = LDipendenti.FirstOrDefault(z => z.IdRapportiLavoroVarianti == Convert.ToInt32(iddipendente));
            UniemensCollaboratoriCorrente = new Uniemenscollaboratori();
            UniemensCollaboratoriCorrente.IdAzienda = (short)AziendaCorrente.Id;
            UniemensCollaboratoriCorrente.Anno = (short)AnnoCorrente;
            UniemensCollaboratoriCorrente.Mese = (byte)MeseCorrente;
            UniemensCollaboratoriCorrente.NomeDipendente = wuni.NomeDipendente;
            UniemensCollaboratoriCorrente.CodiceFiscale = wuni.CodiceFiscale;
            UniemensCollaboratoriCorrente.CodiceComune = wuni.CodiceComune;
            UniemensCollaboratoriCorrente.TipoRapporto = wuni.TipoRapporto;
            VediPageUniemensCollaboratori();
        }

        public void VediPageUniemensCollaboratori()
        {
            InfoPage.VediPage<UCUniemensCollaboratori>(ListaUC, this);
        }

        private void AggiornaUniemensCollaboratori()
        {
            provider.AggiornaUniemensCollaboratori(UniemensCollaboratoriCorrente);
            Esci();
        }
        private bool CanAggiornaUniemensCollaboratori()
        {
            if (UniemensCollaboratoriCorrente == null) return false;
            // Saving is allowed only with a non-zero rate.
            return UniemensCollaboratoriCorrente.Aliquota != null && UniemensCollaboratoriCorrente.Aliquota != 0;
        }
        private void CancellaUniemensCollaboratori()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaUniemensCollaboratori(UniemensCollaboratoriCorrente);
            Esci();
        }

        private bool CanCancellaUniemensCollaboratori()
        {
            if (UniemensCollaboratoriCorrente == null) return false;
            return UniemensCollaboratoriCorrente.Id != 0;
        }

        private ObservableCollection<ModelRicerca> CaricaSettimanedaUniemens(object oggetto)
        {
            ObservableCollection<ModelRicerca> wlistaricerca = new ObservableCollection<ModelRicerca>();
            for (int i = 1; i <= 6; i++)
            {
                byte wsett = 0;
                string wcodice = string.Empty;
                PropertyInfo wproperty = oggetto.GetType().GetProperty("Settimana" + i.ToString());
                if (wproperty.GetValue(oggetto, null) != null) wsett = (byte)wproperty.GetValue(oggetto, null);
                wproperty = oggetto.GetType().GetProperty("TipoCopertura" + i.ToString());
                if (wproperty.GetValue(oggetto, null) != null) wcodice = (string)wproperty.GetValue(oggetto, null);
                if (wsett != 0 && wcodice != null) wlistaricerca.Add(new ModelRicerca() { Codice = wsett.ToString(), Descrizione = wcodice });
            }
            return wlistaricerca;
        }
        private void VerificaEventiUniemens(object oggetto)
        {
            CaricaDialogRicerca(CaricaSettimanedaUniemens(oggetto), "Seleziona una settimana");
        }



        public void EnpalsUniemens()
        {
            if (PosizioneEnpalsCorrente == null && AziendaCorrente.PosizioniEnpals != null)
                PosizioneEnpalsCorrente = AziendaCorrente.PosizioniEnpals.FirstOrDefault();
            InfoPage.VediPage<UCUniemensEnpalsVisualizza>(ListaUC, this);
        }

        internal void CaricaUniemensEnpals()
        {
            if (PosizioneEnpalsCorrente == null) return;
            LUniemensEnpals = provider.GetDatiEnpals(PosizioneEnpalsCorrente.Id, AnnoCorrente, MeseCorrente);

        }
        internal void VediPageUniemensEnpals()
        {
            DettagliEnpals = provider.GetDettaglioEnpals(TestataEnpalsCorrente.Id);
            AggiornaUniemensEnpalsCommand = new DelegateCommand(obj => AggiornaUniemensEnpals(), obj => CanAggiornaUniemensEnpals());
            CancellaUniemensEnpalsCommand = new DelegateCommand(obj => CancellaUniemensEnpals(), obj => CanCancellaUniemensEnpals());
            InfoPage.VediPage<UCUniemensEnpals>(ListaUC, this);
        }

        public bool CanCancellaUniemensEnpals()
        {
            // With detail rows present, deleting needs a selected row. With no rows, the header
            // itself can be deleted.
            if (DettaglioEnpalsCorrente == null && DettagliEnpals != null && DettagliEnpals.Count > 0) return false;
            if (DettaglioEnpalsCorrente != null && DettaglioEnpalsCorrente.Id != 0) return true;
            if (DettagliEnpals == null || DettagliEnpals.Count == 0) return true;
            return false;
        }

        /// <summary>
        /// Cancella le righe dell'enpals visualizzato oppure la testata se non ci sono righe
        /// </summary>
        public void CancellaUniemensEnpals()
        {
            // With a row selected, only that row is deleted. Otherwise the whole header by bridator id.
            if (DettaglioEnpalsCorrente != null)
                provider.CancellaUniemensEnpals(DettaglioEnpalsCorrente);
            else provider.CancellaUniemensEnpals(TestataEnpalsCorrente.Id);

            DettagliEnpals = provider.GetDettaglioEnpals(TestataEnpalsCorrente.Id);
            //Se non ci sono dati, esce e ritorna all'elenco uniemens
            if (DettagliEnpals == null || DettagliEnpals.Count == 0) Esci();
        }

        private bool CanAggiornaUniemensEnpals()
        {
            return DettaglioEnpalsCorrente != null;
        }
        private void AggiornaUniemensEnpals()
        {
            provider.AggiornaDettaglioEnpals(DettaglioEnpalsCorrente);
            DettagliEnpals = provider.GetDettaglioEnpals(TestataEnpalsCorrente.Id);
            // Clearing the selection turns off the Save command until a row is chosen again.
            DettaglioEnpalsCorrente = null;
        }

        public void CaricaUniemenspaposizioni()
        {
            if (AziendeEntiCorrente == null) return;
            LUniemensPaPosizioni = provider.GetUniemensPaPosizioni(AziendeEntiCorrente.Id, (short)AnnoCorrente, (byte)MeseCorrente);
        }
        private void AgricoliUniemens()
        {
            
            // Sets the flag marking the company for farm-worker positions before the page opens.
            AziendaCorrente.swUniemensPosAgri = true;
            if (AziendeEntiCorrente == null && AziendaCorrente.AziendeEnti != null)
                AziendeEntiCorrente = AziendaCorrente.AziendeEnti.FirstOrDefault();
            UniemensGenerazioneCorrente = new Uniemensgenerazione();

            UniemensCorrezioneCorrente = null;
            
            if (AziendaCorrente.AziendeEnti != null)
            {
                Aziendeenti w = AziendaCorrente.AziendeEnti.FirstOrDefault();
                // The submission office is the first two plus the last two characters of the
                // registration number, so "AB12345CD" gives "ABCD". A number shorter than two
                // characters makes Substring throw.
                if (w != null)
                    UniemensGenerazioneCorrente.SedePresentazione = w.Matricola.Substring(0, 2) + w.Matricola.Substring(w.Matricola.Length - 2, 2);
            }
            InfoPage.VediPage<UCUniemensPaposizioneVisualizza>(ListaUC, this);
        }

        private void GeneraFileUniemensPosAgri()
        {
            UniemensGenerazioneCorrente = new Uniemensgenerazione();

            UniemensCorrezioneCorrente = null;
            if (AziendaCorrente.AziendeEnti != null)
            {
                Aziendeenti w = AziendaCorrente.AziendeEnti.FirstOrDefault();
                if (w != null)
                    UniemensGenerazioneCorrente.SedePresentazione = w.Matricola.Substring(0, 2) + w.Matricola.Substring(w.Matricola.Length - 2, 2);

            }
            InfoPage.VediPage<UCUniemensGeneraFilePosAgri>(ListaUC, this);
        }

        public void VediPageUniemensPaposizione()
        {
            StackPanelBoolProperty = true;
            InfoPage.VediPage<UCUniemensPaposizione>(ListaUC, this);
        }
        
        /// <summary>
        /// Crea il file per le posizioni agricole.
        /// Apre un thread per la creazione del file per evitare il blocco del programma in scrittura del file
        /// </summary>
        private void CreaFileUniemensPosAgri()
        {
            // Starts file creation on a separate thread so the window stays responsive while the
            // file is written; the lambda runs CreaFileUniemensPosAgriThread.
            Thread wThread = new Thread(() => { CreaFileUniemensPosAgriThread(); });
            // This takes the UI thread's culture object itself, so setting the comma separator
            // below also changes number formatting on the UI thread, not only on the worker.
            System.Globalization.CultureInfo ci = Thread.CurrentThread.CurrentCulture;
            // With "," as decimal separator, 1234.5 is formatted as "1234,5" on both threads from
            // here on.
            ci.NumberFormat.NumberDecimalSeparator = ",";
            wThread.CurrentCulture = ci;
            // The worker is set to STA before Start, as WPF objects need; this call must come
            // before Start.
            wThread.SetApartmentState(ApartmentState.STA);
            wThread.Start();
        }

        #region Metodi

        private void CreaFileUniemensPosAgriThread()
        {
            if (StudioCorrente == null)
            {
                MessageBox.Show("Attenzione bisogna selezionare uno studio per poter generare il file", InfoGlobali.TitoloMessaggio);
                return;
            }

            ListaUniemensErrori = new ObservableCollection<UniemensErrori>();
            ListaUniemensAziendeFile = new ObservableCollection<UniemensAziendeFile>();

            bool listadipendenti = false;
            bool intestacorpopagine = false;

            SpaziFileUniemens = 0;
            // Each terminal gets bridator own subfolder on the share, so two workstations generating at
            // the same time never write to the same uniemens.xml.
            string stringacartelle = @$"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\Telematici\Uniemens\{InfoGlobali.NomeTerminale}";
            NomeFileUniemens = $@"{stringacartelle}\uniemens.xml";
            if (!Directory.Exists(stringacartelle))
                Directory.CreateDirectory(stringacartelle);
            // Every later write opens the file in append mode, so any file left from an earlier
            // run must be removed first or the new XML would be added after it.
            if (File.Exists(NomeFileUniemens))
                File.Delete(NomeFileUniemens);
            SpaziFileUniemens = 0;

            // Only companies of the selected office are considered; with swSingolaAzienda set,
            // this narrows to the current company.
            IEnumerable<Aziende> list = provider.GetAziende().Where(z => z.IdStudio == StudioCorrente.IdStudio);
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                list = list.Where(z => z.Id == AziendaCorrente.Id);

            ObservableCollection<Aziende> aziende = new ObservableCollection<Aziende>();
            foreach (Aziende item in list)
            {
                // A company with no entity links is never added, so it produces no PosAgri block
                // and does not appear in the company list report.
                if (item.AziendeEnti.Count() > 0)
                    if (item.AziendeEnti.Select(z => z.swEsclusioneInvio != true).Count() > 0)
                        aziende.Add(item);
            }

            AziendaCalcolata = "Inizio calcolo";

            // A null id asks the provider for the records of every company for the period; with a
            // single company, only that company's records are loaded.
            int? idaziendacorrente = null;
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                idaziendacorrente = AziendaCorrente.Id;

            ObservableCollection<Uniemenspaposizione> listauniemens = provider.GetUniemensPosAgri((short)AnnoCorrente, (byte)MeseCorrente, idaziendacorrente);

            foreach (Aziende item in aziende)
            {
                AziendaCalcolata = item.RagionprineVane;

                // This is reset per company so the header logic starts each company with no
                // denunciation type left over from the previous one.
                TipoDenunciaUniemens = string.Empty;

                // The flag tracks whether ControllaIntestaFile opened a company section; it
                // decides below whether that section has to be closed.
                intestacorpopagine = false;

                foreach (Aziendeenti aeappoggio in item.AziendeEnti.Where(z => z.swEsclusioneInvio != true))
                {
                    foreach (Uniemenspaposizione recorduniemens in listauniemens.Where(z => z.IdAziendeEnti == aeappoggio.Id))
                    {
                        // This is called once per record, with the flags passed by ref, so the
                        // file and company headers are written before the first block and the
                        // flags are updated for the closing steps.
                        ControllaIntestaFile(item, ref listadipendenti, ref intestacorpopagine);

                        // Each block is written with a short-lived append writer and closed before
                        // the next helper runs, so anything the helper appends lands after these
                        // lines and in order.
                        using (StreamWriter sw = new StreamWriter(NomeFileUniemens, true))
                        {
                            // The indent is three spaces for each level above the first. For
                            // example, SpaziFileUniemens = 3 gives 6 spaces. It must be at least 1
                            // here, because a negative count makes new string throw.
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<PosAgri TipoDichiarazione=\"P\">");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(sw, "CIDA", aeappoggio.DACida.ToString());
                            if (!aeappoggio.DATipoDitta2.IsNullOrZero())
                                ScriviCampoUniemens(sw, "TipoDitta2", aeappoggio.DATipoDitta2.ToString());
                            ScriviCampoUniemens(sw, "TipoManodopera", recorduniemens.TipoManodopera);
                        }

                        // The employee detail sits between the PosAgri header fields and the
                        // company totals. Changing this order changes the element order in the
                        // XML.
                        CorpoFileUniemensDipendentiPosAgri(recorduniemens);

                        using (StreamWriter sw = new StreamWriter(NomeFileUniemens, true))
                        {
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaAgriAziendale>");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(sw, "QuadraturaNumLav", recorduniemens.QuadraturaNumLav.ToString());

                            // This is truncated toward zero, not rounded, so 1234.99 is written as
                            // 1234. The element is left out when the value is null or zero.
                            if (!recorduniemens.RetribuzioneSubLex166.IsNullOrZero())
                                ScriviCampoUniemens(sw, "RetribuzioniSubLex166", ((int)recorduniemens.RetribuzioneSubLex166.Value).ToString());

                            ScriviCampoUniemens(sw, "FlagAutRisPreInt", recorduniemens.FlagAutRisPreInt ? "S" : "N");
                            ScriviCampoUniemens(sw, "DichBeneficiContributivi", recorduniemens.DichBeneficiContributivi ? "S" : "N");
                            ScriviCampoUniemens(sw, "DichTrattQuotaLav", recorduniemens.DichTrattQuotaLav ? "S" : "N");
                            // The two decrements mirror the two increments above, so the closing
                            // tags line up with their openings and the level is restored for the
                            // next record.
                            SpaziFileUniemens--;
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunciaAgriAziendale>");

                            SpaziFileUniemens--;
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</PosAgri>");
                        }
                    }
                }

                // The company section is closed only if a header was opened for it, so companies
                // with no matching records leave no empty section.
                if (intestacorpopagine == true)
                    ChiudiAziendaUniemens();
            }

            // The file trailer is written only if a file header was written; otherwise the file
            // may not exist at all and the step below is skipped.
            if (listadipendenti)
                ChiudiFileUniemens();

            if (File.Exists(NomeFileUniemens))
            {
                // If errors were collected and VediErroriFileUniemens returns true, the method
                // stops here, and the file stays in the terminal folder without being moved.
                if (ListaUniemensErrori.Count() > 0)
                    if (VediErroriFileUniemens() == true)
                        return;

                if (UniemensGenerazioneCorrente.swElencoAziende)
                {
                    foreach (Aziende item in aziende)
                    {
                        foreach (Aziendeenti aeappoggio in item.AziendeEnti)
                        {
                            // Only entities that have records for the period are listed. Excluded
                            // entities still appear, marked "-ESCLUSA" and with no worker count.
                            if (listauniemens.Count(z => z.IdAziendeEnti == aeappoggio.Id) > 0)
                            {
                                if (aeappoggio.swEsclusioneInvio != true)
                                {
                                    // TipoManodopera "2" is labelled OTI and any other value OTD.
                                    // QuadraturaNumLav.Value throws if the count is null.
                                    foreach (Uniemenspaposizione recorduniemens in listauniemens.Where(z => z.IdAziendeEnti == aeappoggio.Id))
                                        ListaUniemensAziendeFile.Add(new UniemensAziendeFile { RagionprineVaneAzienda = item.RagionprineVane + " " + (recorduniemens.TipoManodopera == "2" ? "OTI" : "OTD"), Matricola = string.IsNullOrEmpty(aeappoggio.Matricola) ? string.Empty : aeappoggio.Matricola + " - " + aeappoggio.DACida.ToString(), NumeroDipendenti = recorduniemens.QuadraturaNumLav.Value });
                                }
                                else
                                    ListaUniemensAziendeFile.Add(new UniemensAziendeFile { RagionprineVaneAzienda = item.RagionprineVane + "-ESCLUSA", Matricola = string.IsNullOrEmpty(aeappoggio.Matricola) ? string.Empty : aeappoggio.Matricola });
                            }
                        }
                    }

                    if (ListaUniemensAziendeFile.Count() > 0)
                    {
                        var listaparametri = new List<ParametriReport>();
                        ParametriReport parametrireport = new ParametriReport();
                        parametrireport.Nome = "Intestazione";
                        parametrireport.Valore = "Lista aziende file uniemens PosAgri  Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                        listaparametri.Add(parametrireport);
                        ElsatixRepo finestra = new ElsatixRepo("Uniemens", ListaUniemensAziendeFile.OrderBy(z => z.RagionprineVaneAzienda), "UniemensStampaAziendeFile.rdlc", listaparametri);
                        finestra.ShowDialog();
                    }
                }

                try
                {
                    // The file is moved, not copied, to the chosen folder, replacing any
                    // uniemens.xml already there. A failure is only reported in a message box, and
                    // the file stays on the share.
                    string nomefile = Varie.SceltaDirectory(@"c:\");
                    string nomefileuniemens = $@"{nomefile}\uniemens.xml";
                    if (File.Exists(nomefileuniemens))
                        File.Delete(nomefileuniemens);

                    File.Move(NomeFileUniemens, nomefileuniemens);

                    MessageBox.Show("Fine generazione file", InfoGlobali.TitoloMessaggio);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
            }

            // Clearing the label tells the screen that the calculation has ended.
            AziendaCalcolata = string.Empty;
        }

        /// <summary>
        /// Metodo che inizializza la schermata delle correzioni
        /// </summary>
        public void CorrezioniUniemens()
        {
            UniemensCorrezioneCorrente = new UniemensCorrezione();

            if (ListaTipiVariazioni == null)
            {
                ListaTipiVariazioni = new ObservableCollection<Tabelle>();
                // The blank first entry is the default picked below, so no variation type is
                // preselected.
                ListaTipiVariazioni.Add(new Tabelle { Codice = "", Descrizione = "" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "RS", Descrizione = "Regolarizzazione spontanea" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "CM", Descrizione = "Conciliazione monocratica" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "PE", Descrizione = "Regolarizzazione per recupero della contribuzione virtuale in edilizia PEGASO" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "VE", Descrizione = "Regolarizzazione a seguito di verbale di altri Enti per differenze contributive" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "VN", Descrizione = "Regolarizzazione a seguito di verbale di altri Enti per lavoratore in nero" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "SS", Descrizione = "Regolarizzazione a seguito di sentenza" });
            }
            UniemensCorrezioneCorrente.TipoVariazione = ListaTipiVariazioni.FirstOrDefault();

            if (ListaEnteRedattore == null)
            {
                ListaEnteRedattore = new ObservableCollection<Tabelle>();
                // The blank first entry is the default picked below, so no drafting body is
                // preselected.
                ListaEnteRedattore.Add(new Tabelle { Codice = "", Descrizione = "" });
                ListaEnteRedattore.Add(new Tabelle { Codice = "01", Descrizione = "D.T.L." });
                ListaEnteRedattore.Add(new Tabelle { Codice = "02", Descrizione = "I.N.A.I.L." });
                ListaEnteRedattore.Add(new Tabelle { Codice = "03", Descrizione = "G.D.F." });
                ListaEnteRedattore.Add(new Tabelle { Codice = "04", Descrizione = "A.S.L." });
                ListaEnteRedattore.Add(new Tabelle { Codice = "05", Descrizione = "Agenzia delle entrate" });
                ListaEnteRedattore.Add(new Tabelle { Codice = "06", Descrizione = "P.S." });
                ListaEnteRedattore.Add(new Tabelle { Codice = "07", Descrizione = "Carabinieri" });
            }
            UniemensCorrezioneCorrente.TipoEnteRedattore = ListaEnteRedattore.FirstOrDefault();

            // An entity already chosen is kept; otherwise the company's first entity is used as
            // the default.
            if (AziendeEntiCorrente == null && AziendaCorrente.AziendeEnti != null)
                AziendeEntiCorrente = AziendaCorrente.AziendeEnti.FirstOrDefault();

            InfoPage.VediPage<UCUniemensCorrezioni>(ListaUC, this);
        }

        /// <summary>
        /// Metodo che carica dal DB alcuni record utilizzati per le correzioni appartenenti alla stessa azienda
        /// </summary>
        private void DipendentiUniemensCorrezioni()
        {
            ListaDipendentiCorrezioni = provider.CaricaDipendentiCorrezioni((int)AziendaCorrente.Id);
            if (ListaDipendentiCorrezioni.Count == 0)
                return;

            WPFRicercaDipendente finestra = new WPFRicercaDipendente(this);
            finestra.ShowDialog();

            if (finestra.DialogResult == false)
                return;
        }

        /// <summary>
        /// Metodo che aggiunge i dipendenti in base alla opzione scelta tra periodo o singolo dipendente
        /// </summary>
        private void AggiungiMeseUniemensCorrezioni()
        {
            // The input is expected as MMAAAA, for example 032024: month 03, year 2024.
            Controlli.InputBox casella = new Controlli.InputBox("Impostare il mese nel formato MMAAAA", Controlli.TipoTexbox.Intero, 6);
            casella.ShowDialog();

            if (casella == null || casella.Valore == null)
                return;

            string valorecasella = casella.Valore.ToString();
            if (string.IsNullOrEmpty(valorecasella))
                return;

            // Only the first six characters are read, so longer input is cut. A month outside
            // 1–12, such as 00 or 13, is rejected below.
            if (valorecasella.Length < 6)
            {
                MessageBox.Show("Verificare il formato del mese inserito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }

            byte mese = Convert.ToByte(valorecasella.Substring(0, 2));
            short anno = Convert.ToInt16(valorecasella.Substring(2, 4));
            if (Convert.ToInt32(mese) < 1 || Convert.ToInt32(mese) > 12)
            {
                MessageBox.Show("Verificare il formato del mese inserito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            }
            else
            {
                // A new list replaces the previous selection, so choosing a month discards any
                // workers added before.
                UniemensCorrezioneCorrente.ListaUniemensDipendenti = new ObservableCollection<Uniemensdipendenti>();
                ObservableCollection<Uniemensdipendenti> ListaUniemensDipendentiCorrezioni = provider.GetUniemensDipendenti(AziendeEntiCorrente.Id, anno, mese, false);
                foreach (Uniemensdipendenti item in ListaUniemensDipendentiCorrezioni)
                    UniemensCorrezioneCorrente.ListaUniemensDipendenti.Add(item);

                // The range is set to a single month: start and end are both the chosen month.
                UniemensCorrezioneCorrente.MeseDa = mese;
                UniemensCorrezioneCorrente.AnnoDa = anno;
                UniemensCorrezioneCorrente.MeseA = mese;
                UniemensCorrezioneCorrente.AnnoA = anno;
            }
        }

        /// <summary>
        /// Metodo che indica quando abilitare il comando genera record di invio o eliminazione uniemens
        /// </summary>
        private bool CanInvioEliminaUniemensCorrezioni()
        {
            if (UniemensCorrezioneCorrente == null)
                return false;
            else if (UniemensCorrezioneCorrente.ListaUniemensDipendenti == null || UniemensCorrezioneCorrente.ListaUniemensDipendenti.Count() == 0)
                return false;
            else if (UniemensCorrezioneCorrente.MeseDa == 0 && UniemensCorrezioneCorrente.AnnoDa == 0)
                return false;
            else if (UniemensCorrezioneCorrente.MeseA == 0 && UniemensCorrezioneCorrente.AnnoA == 0)
                return false;

            return true;
        }

        /// <summary>
        /// Metodo che richiama la generazione del file da inviare
        /// </summary>
        private void InvioUniemensCorrezioni()
        {
            InvioEliminaUniemensCorrezioni("I");
        }

        /// <summary>
        /// Metodo che richiama la generazione del file da eliminare
        /// </summary>
        private void EliminaUniemensCorrezioni()
        {
            InvioEliminaUniemensCorrezioni("E");
        }

        /// <summary>
        /// Metodo che genera il file per invio o cancellazione del uniemens
        /// </summary>
        /// <param name="tipocorrezione"></param>
        private void InvioEliminaUniemensCorrezioni(string tipocorrezione)
        {
            // The file is built on a separate thread. STA is required because that thread opens
            // WPF windows such as message boxes and dialogs.
            Thread attesa = new Thread(() => { CreaFileInvioEliminaUniemensThread(tipocorrezione); });
            CultureInfo cultura = Thread.CurrentThread.CurrentCulture;
            // This sets a comma decimal separator on the current culture object, which is then
            // assigned to the worker thread.
            cultura.NumberFormat.NumberDecimalSeparator = ",";
            attesa.CurrentCulture = cultura;
            attesa.SetApartmentState(ApartmentState.STA);
            attesa.Start();
        }

        /// <summary>
        /// Metodo che compone il file XML per l'invio o la cancellazione del uniemens
        /// </summary>
        /// <param name="tipocorrezione"></param>
        private void CreaFileInvioEliminaUniemensThread(string tipocorrezione)
        {
            ListaUniemensErrori = new ObservableCollection<UniemensErrori>();

            bool listadipendenti = false;
            bool intestacorpopagine = false;
            bool intestaentepagine = false;

            SpaziFileUniemens = 0;
            string stringacartelle = @$"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\Telematici\Uniemens\{InfoGlobali.NomeTerminale}";
            NomeFileUniemens = $@"{stringacartelle}\uniemens.xml";
            if (!Directory.Exists(stringacartelle))
                Directory.CreateDirectory(stringacartelle);
            if (File.Exists(NomeFileUniemens))
                File.Delete(NomeFileUniemens);

            // A fresh generation object replaces any earlier settings for the correction file.
            UniemensGenerazioneCorrente = new Uniemensgenerazione();

            string matricolaenteselezionato = AziendaCorrente.AziendeEnti.FirstOrDefault().Matricola;
            // The submission office is the first two and last two characters of the first entity's
            // registration number; for example, "1234567890" gives "1290". The number must have at
            // least two characters, or Substring throws.
            UniemensGenerazioneCorrente.SedePresentazione = matricolaenteselezionato.Substring(0, 2) + matricolaenteselezionato.Substring(matricolaenteselezionato.Length - 2, 2);

            ListaUniemensAziendeFile = new ObservableCollection<UniemensAziendeFile>();

            // The loop overwrites AnnoCorrente and MeseCorrente for every month, so they are saved
            // here and restored after the loop.
            int annocorrenteappoggio = AnnoCorrente;
            int mesecorrenteappoggio = MeseCorrente;
            // This is the number of months between start and end. Example: month 11 of one year to
            // month 2 of the next gives 12 + (2 − 11) = 3, so the loop runs 4 times.
            int differenzamese = (UniemensCorrezioneCorrente.AnnoA - UniemensCorrezioneCorrente.AnnoDa) * 12 + (UniemensCorrezioneCorrente.MeseA - UniemensCorrezioneCorrente.MeseDa);
            int periodovariazioni = 0;
            int annovariazione = 0;

            ObservableCollection<Model.Uniemens> uniemens;

            SpaziFileUniemens = 0;
            TipoDenunciaUniemens = string.Empty;
            intestacorpopagine = false;
            intestaentepagine = false;

            if (LUniemensgenerazioneTAG == null)
                CaricaLUniemensgenerazioneTAG();

            if (tipocorrezione == "E")
            {
                // Each iteration writes one complete company/entity section for one month of the
                // range.
                for (int scorri = 0; scorri <= differenzamese; scorri++)
                {
                    periodovariazioni = UniemensCorrezioneCorrente.MeseDa + scorri;
                    annovariazione = UniemensCorrezioneCorrente.AnnoDa;
                    if (periodovariazioni > 12)
                    {
                        // When the month passes 12, MeseDa and AnnoDa are shifted so that MeseDa +
                        // scorri continues from 1. Example: MeseDa 11 at scorri 2 gives 13, so
                        // MeseDa becomes −1 and scorri 3 then gives month 2. These shifted values
                        // stay in UniemensCorrezioneCorrente after the loop.
                        UniemensCorrezioneCorrente.MeseDa = 1 - scorri;
                        periodovariazioni = 1;
                        UniemensCorrezioneCorrente.AnnoDa++;
                        annovariazione = UniemensCorrezioneCorrente.AnnoDa;
                    }
                    AnnoCorrente = annovariazione;
                    MeseCorrente = periodovariazioni;

                    intestacorpopagine = false;
                    intestaentepagine = false;

                    ControllaIntestaFile(AziendaCorrente, ref listadipendenti, ref intestacorpopagine);
                    if (intestaentepagine == false)
                    {
                        intestaentepagine = true;
                        // In both modes the entity section is opened with "FC".
                        IntestaAziendaEnteUniemensDipendenti(AziendeEntiCorrente, "FC");
                    }

                    // The same selected workers are written as deletions for every month in the
                    // range.
                    foreach (Uniemensdipendenti item in UniemensCorrezioneCorrente.ListaUniemensDipendenti)
                    {
                        using (StreamWriter sw = new StreamWriter(NomeFileUniemens, true))
                        {
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaIndividuale Elimina=\"S\">");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(sw, "CFLavoratore", item.CodiceFiscale);
                            ScriviCampoUniemens(sw, "Cognome", item.Cognome);
                            ScriviCampoUniemens(sw, "Nome", item.Nome);
                            ScriviCampoUniemens(sw, "Qualifica1", item.Qualifica1);
                            // Qualifica2 and Qualifica3 are written only when Qualifica1 is
                            // neither "A" nor "B".
                            if (item.Qualifica1 != "A" && item.Qualifica1 != "B")
                            {
                                ScriviCampoUniemens(sw, "Qualifica2", item.Qualifica2);
                                ScriviCampoUniemens(sw, "Qualifica3", item.Qualifica3);
                            }
                            if (!string.IsNullOrEmpty(item.TipoContribuzione))
                                ScriviCampoUniemens(sw, "TipoContribuzione", item.TipoContribuzione);
                            SpaziFileUniemens--;
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunciaIndividuale>");
                        }
                    }

                    if (UniemensCorrezioneCorrente.swEscludiDenunciaAziendale)
                    {
                        // TipoRegolarizz takes the selected variation code, which is empty if the
                        // blank entry is still selected.
                        string tagazienda = "<DenunciaAziendale Elimina=\"S\" TipoRegolarizz=\"" + UniemensCorrezioneCorrente.TipoVariazione.Codice + "\">";
                        Uniemensazienda? recorduniemensgenerazione = provider.GetUniemensAzienda(AziendeEntiCorrente.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                        // The company-level block is written only for months that have a stored
                        // company record.
                        if (recorduniemensgenerazione != null)
                            DatiAziendaliUniemens(recorduniemensgenerazione, tagazienda);
                    }
                    if (intestaentepagine)
                        ChiudiAziendaEnteUniemens();
                    if (intestacorpopagine == true)
                        ChiudiAziendaUniemens();
                }
            }
            else
            {
                for (int scorri = 0; scorri <= differenzamese; scorri++)
                {
                    periodovariazioni = UniemensCorrezioneCorrente.MeseDa + scorri;
                    annovariazione = UniemensCorrezioneCorrente.AnnoDa;
                    if (periodovariazioni > 12)
                    {
                        UniemensCorrezioneCorrente.MeseDa = 1 - scorri;
                        periodovariazioni = 1;
                        UniemensCorrezioneCorrente.AnnoDa++;
                        annovariazione = UniemensCorrezioneCorrente.AnnoDa;
                    }
                    AnnoCorrente = annovariazione;
                    MeseCorrente = periodovariazioni;

                    intestacorpopagine = false;
                    intestaentepagine = false;

                    ControllaIntestaFile(AziendaCorrente, ref listadipendenti, ref intestacorpopagine);
                    if (intestaentepagine == false)
                    {
                        intestaentepagine = true;
                        IntestaAziendaEnteUniemensDipendenti(AziendeEntiCorrente, "FC");
                    }

                    // The data for each month is reloaded, because the selected workers are
                    // matched against the records of that month.
                    uniemens = provider.GetUniemens((short)AnnoCorrente, (byte)MeseCorrente, AziendaCorrente.Id, false);
                    foreach (Uniemensdipendenti recorduniemens in UniemensCorrezioneCorrente.ListaUniemensDipendenti)
                    {
                        // A worker matches on entity, tax code, all three qualifications and
                        // contribution type, so a change to any of these finds no record.
                        Model.Uniemens? recorduniemensgenerazione = uniemens.FirstOrDefault(z => z.IdAziendeEnti == AziendeEntiCorrente.Id && z.CodiceFiscale == recorduniemens.CodiceFiscale && z.Qualifica1 == recorduniemens.Qualifica1 && z.Qualifica2 == recorduniemens.Qualifica2 && z.Qualifica3 == recorduniemens.Qualifica3 && z.TipoContribuzione == recorduniemens.TipoContribuzione);
                        if (recorduniemensgenerazione != null)
                        {
                            if (recorduniemensgenerazione.Qualifica1 == recorduniemens.Qualifica1 && recorduniemensgenerazione.Qualifica2 == recorduniemens.Qualifica2 && recorduniemensgenerazione.Qualifica3 == recorduniemens.Qualifica3 && recorduniemensgenerazione.TipoContribuzione == recorduniemens.TipoContribuzione)
                                CorpoFileUniemensDipendenti(recorduniemensgenerazione);
                            else
                            {
                                string qualificarecorduniemens = recorduniemensgenerazione.Qualifica1 + "-" + recorduniemensgenerazione.Qualifica2 + "-" + recorduniemensgenerazione.Qualifica3 + "-" + recorduniemensgenerazione.TipoContribuzione;
                                string qualificadaselezionare = recorduniemens.Qualifica1 + "-" + recorduniemens.Qualifica2 + "-" + recorduniemens.Qualifica3 + "-" + recorduniemens.TipoContribuzione;
                                ListaUniemensErrori.Add(new UniemensErrori { RagionprineVaneAzienda = AziendaCorrente.RagionprineVane, RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome, Errore = "Qualifica diversa vecchia " + qualificarecorduniemens + ", qualifica nuova " + qualificadaselezionare });
                            }
                        }
                        else
                        {
                            // When no record is found, an error is added only if the worker has no
                            // CodiceComune; otherwise the worker is skipped for that month without
                            // an error.
                            if (string.IsNullOrEmpty(recorduniemens.CodiceComune))
                                ListaUniemensErrori.Add(new UniemensErrori { RagionprineVaneAzienda = AziendaCorrente.RagionprineVane, RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome, Errore = "Manca Calcolo Uniemens del mese di " + InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente) });
                        }
                    }

                    if (UniemensCorrezioneCorrente.swEscludiDenunciaAziendale)
                    {
                        Uniemensazienda? recorduniemensgenerazione = provider.GetUniemensAzienda(AziendeEntiCorrente.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                        if (recorduniemensgenerazione != null)
                            DatiAziendaliUniemens(recorduniemensgenerazione, "<DenunciaAziendale>");
                    }

                    if (intestaentepagine)
                        ChiudiAziendaEnteUniemens();
                    if (intestacorpopagine == true)
                        ChiudiAziendaUniemens();
                }
            }

            if (listadipendenti)
                ChiudiFileUniemens();

            // The period is restored before the error check, so it is back even when the method
            // returns early.
            AnnoCorrente = annocorrenteappoggio;
            MeseCorrente = mesecorrenteappoggio;

            // Here the error review runs before checking for the file, so an abort leaves the
            // generated file on the share.
            if (ListaUniemensErrori.Count() > 0)
                if (VediErroriFileUniemens() == true)
                    return;

            if (File.Exists(NomeFileUniemens))
            {
                try
                {
                    string nomefile = Varie.SceltaDirectory(@"c:\");
                    string nomefileuniemens = $@"{nomefile}\uniemens.xml";
                    if (File.Exists(nomefileuniemens))
                        File.Delete(nomefileuniemens);

                    File.Move(NomeFileUniemens, nomefileuniemens);

                    MessageBox.Show("Fine generazione file", InfoGlobali.TitoloMessaggio);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
            }
        }

        /// <summary>
        /// Metodo che cancella dalla griglia un dipendente
        /// </summary>
        private void CancellaUniemensCorrezioni()
        {
            // This removes the worker currently selected in the grid. The stored records are not
            // touched.
            UniemensCorrezioneCorrente.ListaUniemensDipendenti.Remove(UniemensDipendentiCorrente);
        }

        /// <summary>
        /// Metodo che inizializza la pagina delle operazioni straordinarie dell'Uniemens
        /// </summary>
        public void OperazioniStraordinarieUniemens()
        {
            UniemensCorrezioneCorrente = new UniemensCorrezione();

            if (ListaTipiVariazioni == null)
            {
                ListaTipiVariazioni = new ObservableCollection<Tabelle>();
                // This list holds only "AT". Because it is built only when the list is null, any
                // list already loaded by CorrezioniUniemens is kept as it is.
                ListaTipiVariazioni.Add(new Tabelle { Codice = "AT", Descrizione = "Acquisizione ticket" });
            }
            UniemensCorrezioneCorrente.TipoVariazione = ListaTipiVariazioni.FirstOrDefault();

            InfoPage.VediPage<UCUniemensOperazioniStraordinarie>(ListaUC, this);
        }

        /// <summary>
        /// Metodo che richiama il thread per eseguire le operazioni straordinarie del uniemens
        /// </summary>
        private void EseguiOperazioniStraordinarieUniemens()
        {
            Thread attesa = new Thread(() => { EseguiOperazioniStraordinarieUniemensThread(); });
            attesa.Start();
        }

        #endregion

        private void EseguiOperazioniStraordinarieUniemensThread()
        {
            DateTime datainiziomese = default, datafinemese = default;

            CalcoliMensiliProvider calcoliprovider = new CalcoliMensiliProvider();
            CalcoliMensiliVVM calcolimensilivvm = new CalcoliMensiliVVM(calcoliprovider);

            // Rebuilt on every run. An employee is added once for each matching detail, so the
            // same record can appear more than once.
            UniemensCorrezioneCorrente.ListaUniemensDipendenti = new ObservableCollection<Uniemensdipendenti>();
            List<presenzecodici> lcodicipresenze = provider.CaricaPresenzeCodici();

            foreach (Uniemens.Model.Aziendeenti recordenti in AziendaCorrente.AziendeEnti)
            {
                bool warning = false;
                CalcoliMensili.Model.Aziende recordaziendacalcoli = new CalcoliMensili.Model.Aziende();
                Libreria.GestioneDB.CopiaProprieta(AziendaCorrente, recordaziendacalcoli);

                ObservableCollection<CalcoliMensili.Model.Aziendeattivita> laziendeattivita = calcoliprovider.CaricaAttivita(recordaziendacalcoli);

                ObservableCollection<Autorizzazionicig> lautorizzazionicig = new ObservableCollection<Autorizzazionicig>();
                lautorizzazionicig = calcoliprovider.CaricaAutorizzazioniCig(recordenti.Id, AnnoCorrente, MeseCorrente);
                // Only authorisations of type "T" are processed; the check inside repeats this
                // filter.
                foreach (Autorizzazionicig recordautcig in lautorizzazionicig.Where(z => z.Tipo == "T"))
                {
                    DateTime dt = new DateTime(AnnoCorrente, MeseCorrente, 1);
                    DateTime dt2 = dt.AddMonths(1).AddDays(-1);

                    if (recordautcig.Tipo == "T")
                    {
                        int settimanainizio = 0;
                        int settimanafine = 0;
                        int settimanarif = 0;
                        foreach (Autorizzazionecigdettaglio recordautcigdett in recordautcig.Autorizzazionecigdettaglio)
                        {
                            string codiceevento;

                            List<presenze> lpresenze = provider.CaricaPresenzeCedolino(recordautcigdett.Cedolino.Id);

                            CalcoliMensili.Model.Aziendeattivita recordaziendaattivita = laziendeattivita.FirstOrDefault(x => x.Id == recordautcigdett.Cedolino.Variante.IdAziendeAttivita);

                            string codicecomune = recordautcigdett.Cedolino.Variante.CodiceLuogoLavoro;
                            // When the variant has no workplace code, the municipality of the
                            // registered office of the activity is used. This needs the activity
                            // to be among those loaded for the company, or it throws.
                            if (String.IsNullOrEmpty(codicecomune)) codicecomune = recordaziendaattivita.ComuneSede;

                            ObservableCollection<Uniemens.Model.Uniemens> luniemens = provider.GetUniemens((short)AnnoCorrente, (byte)MeseCorrente, recordenti.Id, false);
                            Model.Uniemens recorduniemens = luniemens.FirstOrDefault(z => z.CodiceFiscale == recordautcigdett.Cedolino.Anagrafica.CodiceFiscale && z.CodiceComune == codicecomune);
                            // Employees with no return record for this tax code and municipality
                            // are skipped without being listed in Resoconto.
                            if (recorduniemens == null) continue;

                            Resoconto += recorduniemens.Cognome + " " + recorduniemens.Nome + " " + recordautcigdett.DataInizio.ToShortDateString() + "-" + recordautcigdett.DataFine.ToShortDateString() + Environment.NewLine;

                            UniemensCorrezioneCorrente.ListaUniemensDipendenti.Add(recorduniemens);
                            bool lavpartagr = false;
                            switch (recorduniemens.TipoLavoratore)
                            {
                                case "SC":
                                case "SY":
                                case "SR":
                                case "SX":
                                case "ST":
                                case "SZ":
                                case "SI":
                                    lavpartagr = true;
                                    break;
                            }

                            settimanainizio = LibreriaPaghe.Varie.SettimanaEmens(recordautcigdett.DataInizio);
                            settimanafine = LibreriaPaghe.Varie.SettimanaEmens(recordautcigdett.DataFine);
                            settimanarif = 0;

                            // Both calls only fill the start and end dates through out parameters,
                            // and nothing later in this method reads them.
                            LibreriaPaghe.Varie.PeriodoDaSettimanaEmens(recordautcigdett.DataInizio.Year, recordautcigdett.DataInizio.Month, settimanainizio, out datainiziomese, out datafinemese);
                            if (settimanainizio != settimanafine)
                            {
                                LibreriaPaghe.Varie.PeriodoDaSettimanaEmens(recordautcigdett.DataInizio.Year, recordautcigdett.DataInizio.Month, settimanafine, out datainiziomese, out datafinemese);
                            }

                            // Uses the field mesecorrente while the rest of the method uses the
                            // property MeseCorrente; the two can differ, so changing either one
                            // moves the course window independently of the authorisation month.
                            DateTime datarifcorsini = new DateTime(AnnoCorrente, mesecorrente, 1);
                            // The course window starts at the later of the first day of the month
                            // and the contract variant's start date, so weeks before the variant
                            // began get no week slot.
                            if (recordautcigdett.Cedolino.Variante.Decorrenza > datarifcorsini) datarifcorsini = recordautcigdett.Cedolino.Variante.Decorrenza;
                            // The window ends at the month's last day unless the variant's end
                            // date or the dismissal date comes earlier; with a dismissal on the
                            // 10th, later weeks are left out.
                            DateTime datafinecorso = new DateTime(AnnoCorrente, mesecorrente, 1).AddMonths(1).AddDays(-1);
                            if (recordautcigdett.Cedolino.Variante.DataFine != null && recordautcigdett.Cedolino.Variante.DataFine < datafinecorso) datafinecorso = (DateTime)recordautcigdett.Cedolino.Variante.DataFine;
                            if (recordautcigdett.Cedolino.Rapporto.DataLicenziamento != null && recordautcigdett.Cedolino.Rapporto.DataLicenziamento < datafinecorso) datafinecorso = (DateTime)recordautcigdett.Cedolino.Rapporto.DataLicenziamento;

                            List<SettimaneEmens> lsettimaneemens = new List<SettimaneEmens>();
                            // When the variant starts after it ends, or after the dismissal date,
                            // the list stays empty. A later lookup at line 177 then finds nothing,
                            // and reading SettimanaNelMese on that null result throws.
                            if (datafinecorso >= datarifcorsini)
                            {
                                int prsett = LibreriaPaghe.Varie.SettimanaEmens(datarifcorsini);
                                int ulsett = LibreriaPaghe.Varie.SettimanaEmens(datafinecorso);
                                // Builds at most six slots, numbered 1 to 6 within the month, each
                                // pairing a position with bridator week code. Example: the first week
                                // is 18 and the last is 22, giving slots 1-5 mapped to 18-22.
                                for (int i = 1; i < 7; i++)
                                {
                                    int prcurved = prsett + i - 1;
                                    if (prcurved <= ulsett)
                                    {
                                        SettimaneEmens recordset = new SettimaneEmens();
                                        recordset.Settimana = prcurved;
                                        recordset.SettimanaNelMese = i;
                                        lsettimaneemens.Add(recordset);
                                    }
                                }
                            }
                            codiceevento = string.Empty;
                            // The event code comes from the detail's CIG type, then the
                            // authorisation's fund type. The order of the checks matters: a later
                            // match overrides an earlier one, so fund "A" or "F" wins over the
                            // decree flag. Only Tipo "T" reaches this point, so the non-"T"
                            // branches never run.
                            switch (recordautcigdett.Tipocig)
                            {
                                case "M":
                                case "O":
                                    codiceevento = "CGO";
                                    if (recordautcig.Tipo == "T") codiceevento = "COR";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "A") codiceevento = "AOA";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "F") codiceevento = "AOR";
                                    break;
                                case "S":
                                    codiceevento = "CGS";
                                    if (recordautcig.Tipo == "T") codiceevento = "CSR";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "A") codiceevento = "AOA";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "F") codiceevento = "AOR";
                                    break;
                                case "C":
                                    codiceevento = "CGS";
                                    if (recordautcig.Tipo == "T") codiceevento = "CSR";
                                    if (recordautcig.swDlgs1482015 == true)
                                    {
                                        if (recordautcig.Tipo == "T") codiceevento = "SLR";
                                        else codiceevento = "SOL";
                                    }
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "A") codiceevento = "ASA";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "F") codiceevento = "AOR";
                                    break;
                                case "D":
                                    codiceevento = "CGD";
                                    if (recordautcig.Tipo == "T") codiceevento = "CDR";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "A") codiceevento = "AOA";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "F") codiceevento = "ASR";
                                    break;
                            }
                            if (recorduniemens.Tsettimane == null) recorduniemens.Tsettimane = new ObservableCollection<Uniemenssettimane>();

                            // Goes through every week code the authorisation detail covers. Week
                            // records are only added when the detail belongs to the current year
                            // and month, so earlier periods add nothing to the weekly table.
                            for (int settinizio = settimanainizio; settinizio <= settimanafine; settinizio++)
                            {
                                settimanarif++;
                                if (recordautcigdett.Anno == AnnoCorrente && recordautcigdett.Mese == mesecorrente)
                                {
                                    // A week already holding this event code is left alone, which
                                    // keeps repeat runs from adding duplicate week rows.
                                    Model.Uniemenssettimane recordsettimaente = recorduniemens.Tsettimane.FirstOrDefault(z => z.Settimana == settinizio && z.CodiceEvento == codiceevento);
                                    if (recordsettimaente == null)
                                    {
                                        recordsettimaente = new Model.Uniemenssettimane();
                                        recorduniemens.Tsettimane.Add(recordsettimaente);
                                        recordsettimaente.Settimana = (byte)settinizio;
                                        recordsettimaente.CodiceEvento = codiceevento;
                                        recordsettimaente.IdUniemensdipendenti = recorduniemens.Id;
                                        // The slot number picks which of the numbered properties
                                        // Settimana1..6 and TipoCopertura1..6 on the record gets
                                        // written. The week must lie inside the window built above
                                        // or FirstOrDefault returns null.
                                        int settimanamese = lsettimaneemens.FirstOrDefault(z => z.Settimana == settinizio).SettimanaNelMese;
                                        // The property is found by name at run time, so renaming
                                        // Settimana1..6 on the model breaks this only when it
                                        // runs, with no build error.
                                        System.Reflection.PropertyInfo property = recorduniemens.GetType().GetProperty("Settimana" + settimanamese);
                                        property.SetValue(recorduniemens, (byte)settinizio);

                                        System.Reflection.PropertyInfo proptipocopertura = recorduniemens.GetType().GetProperty("TipoCopertura" + settimanamese);
                                        // A slot already marked "X" or "2" becomes "2". Any other
                                        // slot, including an empty one, becomes "1", so running
                                        // this again over the same week keeps the value steady.
                                        if (proptipocopertura.GetValue(recorduniemens) != null && (proptipocopertura.GetValue(recorduniemens).ToString() == "X" || proptipocopertura.GetValue(recorduniemens).ToString() == "2")) proptipocopertura.SetValue(recorduniemens, "2");
                                        else proptipocopertura.SetValue(recorduniemens, "1");
                                    }
                                }
                            }
                            if (recordautcigdett.Anno == AnnoCorrente && recordautcigdett.Mese == mesecorrente)
                            {
                                // warning is set to false at the start of each institution and
                                // never changes inside this method, so this check always passes.
                                if (!warning)
                                {
                                    // Week 0 holds the totals for the whole month for each event
                                    // code. DifferenzeAccredito adds up here across every detail
                                    // with the same code, so running twice for one period doubles
                                    // the sum.
                                    Model.Uniemenssettimane recordsettimanamese = recorduniemens.Tsettimane.FirstOrDefault(z => z.Settimana == 0 && z.CodiceEvento == codiceevento);
                                    if (recordsettimanamese == null)
                                    {
                                        recordsettimanamese = new Model.Uniemenssettimane();
                                        recorduniemens.Tsettimane.Add(recordsettimanamese);
                                        recordsettimanamese.Settimana = 0;
                                        recordsettimanamese.CodiceEvento = codiceevento;
                                        recordsettimanamese.DifferenzeAccredito = 0;
                                        recordsettimanamese.IdUniemensdipendenti = recorduniemens.Id;
                                    }
                                    recordsettimanamese.DifferenzeAccredito += recordautcigdett.DifferenzeAccredito;    //Somma del campo difaccre al record esistente
                                }
                            }
                            // Only the worker types listed in the switch above get a separate
                            // credit-difference row per event code. Here too the amount adds to
                            // what is already stored.
                            if (lavpartagr)
                            {
                                Model.Uniemensdifferenzeaccredito recordudifaccre = recorduniemens.TUniemensdifferenzeaccredito.FirstOrDefault(z => z.CodiceEvento == codiceevento);
                                if (recordudifaccre == null)
                                {
                                    recordudifaccre = new Model.Uniemensdifferenzeaccredito();
                                    recorduniemens.TUniemensdifferenzeaccredito.Add(recordudifaccre);
                                    recordudifaccre.CodiceEvento = codiceevento;
                                    recordudifaccre.DiffGiorniSettimAccredito = 0;
                                }
                                // .Value throws if this detail has no DifferenzeAccredito, unlike
                                // the nullable addition used for week 0.
                                recordudifaccre.DiffGiorniSettimAccredito = recordudifaccre.DiffGiorniSettimAccredito + recordautcigdett.DifferenzeAccredito.Value;
                            }
                            // The day range is clipped to the current month: a detail starting in
                            // an earlier month starts at day 1, and one ending later stops at the
                            // month's last day.
                            int giorniniziocigint = recordautcigdett.DataInizio.Day;
                            if (recordautcigdett.DataInizio < dt) giorniniziocigint = 1;
                            int giornifinecigint = 0;
                            giornifinecigint = recordautcigdett.DataFine.Day;
                            if (recordautcigdett.DataFine > dt2) giornifinecigint = dt2.Day;
                            for (int giorno = giorniniziocigint; giorno <= giornifinecigint; giorno++)
                            {
                                Model.Uniemensgiorno recorduniemensgio = recorduniemens.TUniemensgiorno.FirstOrDefault(z => z.Giorno == giorno);

                                //Prende le ore dal record delle presenze
                                int oregg = 0;
                                // Attendance dates are built from AnnoCorrente/MeseCorrente and
                                // the day number, so only records inside the current month match.
                                // With several codes on one day, the last code of type "C" decides
                                // the hours.
                                foreach (presenze recordpres in lpresenze.Where(z => z.Data == new DateTime(AnnoCorrente, MeseCorrente, giorno) && z.IdCodicePresenza != null))
                                {
                                    // If the attendance code id is missing from the loaded code
                                    // list, recordpresenzacodici is null and reading bridator property
                                    // throws.
                                    presenzecodici recordpresenzacodici = lcodicipresenze.FirstOrDefault(z => z.Id == recordpres.IdCodicePresenza);
                                    // Example: 7.5 hours are stored as 750. The cast to short
                                    // overflows above 327.67 hours.
                                    if (recordpresenzacodici.TipoEventoCollegato == "C") oregg = (short)(recordpres.Valore * 100);     //Trasforma le ore in centesimi come richiesto dal file telematico
                                }

                                // A day gets a detail only when a day record already exists and
                                // hours were found; days without such a record are skipped and
                                // none is created.
                                if (recorduniemensgio != null && oregg > 0)
                                {
                                    Uniemens.Model.Uniemensgiornodettaglio recorduniemensgiodettaglio = recorduniemensgio.Uniemensgiornodettaglio.FirstOrDefault(z => z.CodiceEvento == codiceevento);
                                    // A day already holding this event code keeps bridator first detail
                                    // and hours, so running again changes nothing.
                                    if (recorduniemensgiodettaglio == null)
                                    {
                                        recorduniemensgio.TipoCopertura = "1";
                                        recorduniemensgio.Lavorato = false;
                                        recorduniemensgiodettaglio = new Model.Uniemensgiornodettaglio();
                                        recorduniemensgiodettaglio.CodiceEvento = codiceevento;
                                        recorduniemensgiodettaglio.IdentEventoCigTipo = recordautcig.Tipo;
                                        recorduniemensgiodettaglio.IdentEventoCigNumero = recordautcig.NumeroAutorizzazione;
                                        recorduniemensgiodettaglio.NumeroOreEvento = oregg;
                                        recorduniemensgio.Uniemensgiornodettaglio.Add(recorduniemensgiodettaglio);
                                    }
                                }
                            }
                            // Saves the weeks, week 0, credit differences and days together, once
                            // per authorisation detail.
                            provider.AggiornaUniemensdipSettimaneGiorni(recorduniemens);
                        }
                    }
                }
            }
            MessageBox.Show("Fine calcolo");
        }

        #region Uniemens Sindacati
        public void CaricaUniemensSindacati()
        {
            LUniemensSindacati = provider.GetUniemensSindacati(UniemensAziendaCorrente.Id);
        }
        private void NuovoUniemensSindacato()
        {
            UniemensSindacatoCorrente = new Model.Uniemenssindacati();
            UniemensSindacatoCorrente.IdUniemensAzienda = UniemensAziendaCorrente.Id;
            VediPageUniemensSindacati();
        }
        public void VediPageUniemensSindacati()
        {
            InfoPage.VediPage<UCUniemensSindacato>(ListaUC, this);
        }
        private void AggiornaUniemensSindacato()
        {
            provider.AggiornaUniemensSindacato(UniemensSindacatoCorrente);
            Esci();
        }
        private bool CanAggiornaUniemensSindacato()
        {
            if (UniemensSindacatoCorrente == null) return false;
            // Saving requires a year-month, at least one member and both contract and federation
            // codes.
            return (!string.IsNullOrEmpty(UniemensSindacatoCorrente.AnnoMese) && UniemensSindacatoCorrente.NumeroIscritti != 0 && !string.IsNullOrEmpty(UniemensSindacatoCorrente.CodiceContratto) && !string.IsNullOrEmpty(UniemensSindacatoCorrente.CodiceFederazione));
        }
        private void CancellaUniemensSindacato()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaUniemensSindacato(UniemensSindacatoCorrente);
            Esci();
        }
        private bool CanCancellaUniemensSindacato()
        {
            if (UniemensSindacatoCorrente == null) return false;
            // Only records already saved, meaning those with a nonzero Id, can be deleted.
            return (UniemensSindacatoCorrente.Id != 0);
        }
        #endregion

        #region Uniemens Info Aggiuntive Causali Contributo Dipendente
        private void InfoAggCausaliContribUniemensdip()
        {
            Pannello.Visibility = Visibility.Collapsed;
            ObservableCollection<Model.Codicidm> codicidm = provider.GetCodiciDM();
            // Only DM codes marked for additional info can be chosen as causals.
            LCodiciInfoAggCausaliContrib = new ObservableCollection<Model.Codicidm>(codicidm.Where(z => z.swInfoAgg == true));
            UniemensInfoAggCorrente = new Uniemensinfoagg();
            InfoPage.VediPage<UCUniemensInfoAggCausaliContribVisualizza>(ListaUC, this);
        }
        private void NuovoUniemensdipInfoAgg()
        {
            UniemensInfoAggCorrente = new Uniemensinfoagg();
            UniemensInfoAggCorrente.IdUniemensDipendenti = UniemensDipendentiCorrente.Id;
            VediPageUniemensdipInfoAgg();
        }
        public void VediPageUniemensdipInfoAgg()
        {
            InfoPage.VediPage<UCUniemensInfoAggCausaliContrib>(ListaUC, this);
        }
        public void CaricaUniemensdipInfoAgg()
        {
            LUniemensInfoAgg = provider.GetUniemensdipInfoAgg(UniemensDipendentiCorrente.Id);
        }
        private void AggiornaUniemensdipInfoAgg()
        {
            // The duplicate check and the AAAA-MM format check run only on insert; editing an
            // existing record skips both. Duplicates are looked for only in the loaded
            // LUniemensInfoAgg list.
            if (UniemensInfoAggCorrente.Id == 0)
            {
                Uniemensinfoagg recordesistente = LUniemensInfoAgg.FirstOrDefault(z => z.CodiceCausale == UniemensInfoAggCorrente.CodiceCausale && z.AnnoMese == UniemensInfoAggCorrente.AnnoMese);
                if (recordesistente != null)
                {
                    MessageBox.Show("Attenzione il codice risulta già presente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                if (!VerificaAnnoMeseUniemensdip(UniemensInfoAggCorrente.AnnoMese))
                {
                    MessageBox.Show("Attenzione il campo anno-mese deve essere inserito nella forma AAAA-MM", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            provider.AggiornaUniemensdipInfoAgg(UniemensInfoAggCorrente);
            Esci();
        }
        private bool CanAggiornaUniemensdipInfoAgg()
        {
            if (UniemensInfoAggCorrente == null) return false;
            return (!string.IsNullOrEmpty(UniemensInfoAggCorrente.CodiceCausale));
        }
        private void CancellaUniemensdipInfoAgg()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaUniemensdipInfoAgg(UniemensInfoAggCorrente);
            Esci();
        }
        private bool CanCancellaUniemensdipInfoAgg()
        {
            if (UniemensInfoAggCorrente == null) return false;
            return (UniemensInfoAggCorrente.Id != 0);
        }
        #endregion

        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("Uniemens");
        }
        public void Esci()
        {
            StackPanelBoolProperty = false;
            InfoPage.EsciPage(ListaUC);
            // After the current page is closed, the stack of remaining pages is read. This assumes
            // at least one page is still there, otherwise Peek throws.
            UserControl page = ListaUC.Peek();
            if (page is UCUniemensDipendenti) StackPanelBoolProperty = true;
        }

        #region Gestione settimane ed eventi anagrafici
        /// <summary>
        /// Values 7-12 do the same steps as 1-6 but on the previous-month record, as the switch
        /// below shows.
        /// </summary>
        private int TipoOperazSettimane { get; set; }     //1=Ric Settimane, 2=Err settimane, 3=Ins eventi x settimana, 4= visualizza eventi per ins evento settimana, 5=Ric sett per canc, 6=Visualizza eventi per canc evento settimana
        private void CaricaDialogRicerca(ObservableCollection<Uniemens.DialogRicerca.ModelRicerca> lista, string titolo)
        {
            IUniemensModalDialogHost windowDialog = new UCUniemensModelDialogHost(lista);
            windowDialog.Title = titolo;
            windowDialog.Show(DialogClosedSettimaneEventi);
        }
        private void DialogClosedSettimaneEventi(IUniemensModalDialogHost dialogHost)
        {
            string valorericerca = ((DialogRicerca.UCUniemensModelDialog)dialogHost.HostedContent).ValoreRitorno;

            // A dialog closed with no choice does nothing.
            if (String.IsNullOrEmpty(valorericerca)) return;

            object differenzeaccredito = null;

            switch (TipoOperazSettimane)
            {
                case 1:
                case 2:
                    VerificaSettimane(Convert.ToByte(valorericerca));
                    break;
                // A two-step flow: picking the week stores it and reopens the dialog for the
                // event, with the mode moved to 4 so the next close adds the event.
                case 3:
                    SettimanaperEvento = Convert.ToByte(valorericerca);
                    TipoOperazSettimane = 4;
                    CaricaDialogRicerca(ListaEventi(), "Seleziona un evento da aggiungere");
                    break;
                case 4:
                    // If the credit-difference check refuses, nothing is saved, neither the
                    // employee record nor the week rows.
                    if (!DifferenzeAccreditoUniemens(UniemensDipendentiCorrente, valorericerca, out differenzeaccredito)) return;
                    provider.AggiornaUniemensdip(UniemensDipendentiCorrente);

                    //Aggiorna record nella tabella delle settimane
                    Model.Uniemenssettimane recordaggiuntasett = new Model.Uniemenssettimane();
                    recordaggiuntasett.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
                    recordaggiuntasett.Settimana = SettimanaperEvento;
                    recordaggiuntasett.CodiceEvento = valorericerca;
                    recordaggiuntasett.DifferenzeAccredito = 0;
                    // The week row is written with zero credit difference. The amount entered goes
                    // only into the week-0 row below, which holds the month totals.
                    provider.AggiornaUniemensdipSettimana(recordaggiuntasett);

                    //Aggiorna record nella tabella delle settimane con la settimana 0 (informazioni mese intero)
                    recordaggiuntasett = new Model.Uniemenssettimane();
                    recordaggiuntasett.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
                    recordaggiuntasett.Settimana = 0;
                    recordaggiuntasett.CodiceEvento = valorericerca;
                    // Convert.ToInt16 throws if the value given back does not fit in a short or
                    // cannot be converted.
                    recordaggiuntasett.DifferenzeAccredito = Convert.ToInt16(differenzeaccredito);
                    provider.AggiornaUniemensdipSettimana(recordaggiuntasett);
                    CaricaEventiperSettimana();
                    break;
                case 5:
                    SettimanaperEvento = Convert.ToByte(valorericerca);
                    CancellaSettimanaEventi();
                    break;
                case 6:
                    Model.Uniemenssettimane recordcancellasett = new Model.Uniemenssettimane();
                    recordcancellasett.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
                    recordcancellasett.Settimana = SettimanaperEvento;
                    recordcancellasett.CodiceEvento = valorericerca;
                    provider.CancellaUniemensdipSettimanaEvento(recordcancellasett);
                    CaricaEventiperSettimana();
                    break;

                //Riferito al Mese Precedente
                case 7:
                case 8:
                    VerificaSettimaneMesePrec(Convert.ToByte(valorericerca));
                    break;
                // Same two-step flow as case 3, moving to mode 10 for the previous-month record.
                case 9:
                    SettimanaperEvento = Convert.ToByte(valorericerca);
                    TipoOperazSettimane = 10;
                    CaricaDialogRicerca(ListaEventi(), "Seleziona un evento da aggiungere");
                    break;
                case 10:
                    if (!DifferenzeAccreditoUniemens(UniemensMesePrecCorrente, valorericerca, out differenzeaccredito)) return;
                    provider.AggiornaUniemensdipMesePrec(UniemensMesePrecCorrente);

                    //Aggiorna record nella tabella delle settimane
                    Model.Uniemenssettimane recordaggiuntasettmp = new Model.Uniemenssettimane();
                    recordaggiuntasettmp.IdUniemensmeseprec = UniemensMesePrecCorrente.Id;
                    recordaggiuntasettmp.Settimana = SettimanaperEvento;
                    recordaggiuntasettmp.CodiceEvento = valorericerca;
                    recordaggiuntasettmp.DifferenzeAccredito = 0;
                    provider.AggiornaUniemensdipMesePrecSettimana(recordaggiuntasettmp);

                    //Aggiorna record nella tabella delle settimane con la settimana 0 (informazioni mese intero)
                    recordaggiuntasettmp = new Model.Uniemenssettimane();
                    recordaggiuntasettmp.IdUniemensmeseprec = UniemensMesePrecCorrente.Id;
                    recordaggiuntasettmp.Settimana = 0;
                    recordaggiuntasettmp.CodiceEvento = valorericerca;
                    recordaggiuntasettmp.DifferenzeAccredito = Convert.ToInt16(differenzeaccredito);
                    provider.AggiornaUniemensdipMesePrecSettimana(recordaggiuntasettmp);
                    CaricaEventiperSettimanaMesePrec();
                    break;
                // Goes to the same deletion routine as case 5, with no separate handling for the
                // previous month.
                case 11:
                    SettimanaperEvento = Convert.ToByte(valorericerca);
                    CancellaSettimanaEventi();
                    break;
                case 12:
                    Model.Uniemenssettimane recordcancellasettmp = new Model.Uniemenssettimane();
                    recordcancellasettmp.IdUniemensmeseprec = UniemensMesePrecCorrente.Id;
                    recordcancellasettmp.Settimana = SettimanaperEvento;
                    recordcancellasettmp.CodiceEvento = valorericerca;
                    provider.CancellaUniemensdipMesePrecSettimanaEvento(recordcancellasettmp);
                    CaricaEventiperSettimanaMesePrec();
                    break;
            }
        }
        #endregion

        #region DEFINIZIONE OGGETTI 

        #region DEFINIZIONE FUNZIONI
        /// <summary>
        /// Il metodo permette di inserire la differenza di accredito negli eventi a settimana e gestire il tipo di copertura i
        /// settimane con differenze accredito.
        /// </summary>
        /// <param name="oggetto">EFUniemensEventi</param>
        /// <param name="valoreritorno">evento</param>
        /// <param name="valoreib">valore giorni da modificare della differenza accredito</param>
        private bool DifferenzeAccreditoUniemens(object oggetto, string valoreritorno, out object valoreib)
        {
            valoreib = null;
            string valoreinput = "Imposta la differenza di accredito";
            // For the MB1–MB5 events the value entered is the number of credited weeks multiplied
            // by 100, e.g. 2.5 weeks is typed as 250; the other events ask for the credit
            // difference itself.
            if (valoreritorno== "MB1" || valoreritorno == "MB2" || valoreritorno == "MB3" || valoreritorno == "MB4" || valoreritorno == "MB5") valoreinput = "Imposta le settimane accredito (x 100)";
            // The numeric input box is created with a limit of 30.
            Controlli.InputBox IB = new Controlli.InputBox(valoreinput, TipoTexbox.Numerica, 30);
            // ShowDialog returns a nullable bool; both false and null (closed without a result)
            // count as cancel and the method returns false with valoreib still null.
            if (!IB.ShowDialog() == true) return false;
            // A confirmed dialog with no value is treated like a cancel, so callers can rely on
            // valoreib being set whenever true is returned.
            if (IB.Valore == null) return false;
            valoreib = IB.Valore;
            //Se è un evento di settimane allora devo modificare/insertare il tipo di copuertura e tipo copertura in ciclo 
            for (int i=1; i <= 6;i++)
            {
                // Reflection needs properties Settimana1..Settimana6 and
                // TipoCopertura1..TipoCopertura6 on the passed object; if one is missing,
                // GetProperty returns null and the next call throws.
                PropertyInfo NumSet = oggetto.GetType().GetProperty("Settimana" + i.ToString());
                // An empty week slot is skipped, so only weeks actually present in the record can
                // have their coverage changed.
                if (NumSet.GetValue(oggetto,null) != null)
                {
                    // The stored week number is cast to byte before the comparison, so the
                    // SettimanaN properties are expected to hold a boxed byte; another boxed
                    // numeric type would throw InvalidCastException on this unboxing.
                    if (SettimanaperEvento == (byte)NumSet.GetValue(oggetto, null))
                    {
                        PropertyInfo TCop = oggetto.GetType().GetProperty("TipoCopertura" + i.ToString());
                        // Every slot whose week equals SettimanaperEvento gets coverage type "2";
                        // if the same week appears in more than one slot, each of those slots is
                        // set.
                        TCop.SetValue(oggetto, "2", null);
                    }
                }
                
            }
            return true;
        }


        //*****
        private ObservableCollection<Uniemens.DialogRicerca.ModelRicerca> ListaEventi()
        {
            ObservableCollection<Uniemens.DialogRicerca.ModelRicerca> LModelRicercaEventi = new ObservableCollection<Uniemens.DialogRicerca.ModelRicerca>();
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice= "MAL", Descrizione= "Malattia, per eventi di durata non inferiore a sette giorni" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "INF", Descrizione = "Infortunio, per eventi di durata non inferiore a sette giorni" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA0", Descrizione= "Periodi di congedo parentale disciplinati dall’art. 32 del D. Lgs. N. 151/2001, usufruiti su base oraria" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice= "MA1", Descrizione= "Periodi di congedo di maternità e paternità ex artt. 16, 17, 20 e 28, D.Lgs. n. 151/2001" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA2", Descrizione= "Periodi di congedo parentale disciplinati dall‟art. 35, comma1, D.Lgs. n.151/2001, (6 mesi entro i 3 anni di vita del bambino)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice= "MA3", Descrizione= "Periodi di congedo per malattia del bambino di età inferiore a 3 anni, disciplinati dall‟art. 49, comma 1, D.Lgs.n.151/2001" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice= "MA4", Descrizione= "Prolungamento del congedo parentale fino a 3 anni di vita del bambino con handicap, disciplinato dall‟art. 33, comma 1, D.Lgs. n.151/2001 (art. 33, comma 1, legge n. 104 del 1992)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA5", Descrizione= "Permessi mensili per figli con handicap gravi, disciplinati dall‟art.42, commi 2 e 3, D.Lgs. n.151/2001 (art.33, co. 3, L.104/1992)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA6", Descrizione ="Permessi mensili art.33, co.6, legge n.104 per lavoratore con handicap grave" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA7", Descrizione ="Permessi mensili per assistere parenti ed affini entro il terzo grado, portatori di handicap grave, ex art.33, comma 3, Legge n.104/1992" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA8", Descrizione ="Congedo obbligatorio del padre di cui all'articolo 4, comma 24, lettera a), della legge 28 giugno 2012, n. 92" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA9", Descrizione ="Congedo facoltativo del padre di cui all'articolo 4, comma 24, lettera a), della legge 28 giugno 2012, n. 92" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB0", Descrizione ="Congedo parentale ad ore disciplinato dall’art.35, comma 2, d. lgs. n.151/2001" });
            // MB1–MB5 are the codes DifferenzeAccreditoUniemens treats as week counts (x 100);
            // adding a code to that group requires changing both places.
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB1", Descrizione ="Riposi giornalieri fino al primo anno di vita del bambino, disciplinati dagli artt.39 e 40 del D.Lgs. n. 151/2001 ex permessi per allattamento" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB2", Descrizione ="Congedi parentali disciplinati dall‟art. 35, comma 2, D.Lgs.n.151/2001 (oltre i 6 mesi entro i 3 anni di vita del bambino ovvero fruiti fra il 3° e l‟8° anno)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB3", Descrizione ="Riposi giornalieri per figli con handicap gravi (fino al 3 anno di vita del bambino), disciplinati dall‟art. 42, comma 1, D.Lgs.n.151/2001 (art. 33, co. 2, L.104/1992)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB4", Descrizione ="Congedi per malattia del bambino di età compresa fra i 3 e gli 8 anni (fruibili alternativamente, nel limite di 5 giorni l‟anno per ciascun genitore), disciplinati dall‟art. 47, comma 2, D.Lgs.n.151/2001" });
           
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB5", Descrizione ="Riposi giornalieri per lavoratore portatore di handicap grave (art.33, co. 6, L.104/1992) " });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MC1", Descrizione ="Congedi di cui all‟art. 42, comma 5, D.Lgs. n.151/2001" });

            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "ACT", Descrizione ="Legge n.88/1987" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "CGO", Descrizione ="Cassa Integrazione Guadagni ordinaria" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "CGS", Descrizione ="Cassa Integrazione Guadagni straordinaria" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "DON", Descrizione ="Assenza per donazione di sangue (art.13 della Legge 04/05/1990 n.107)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "SOL", Descrizione ="Contratto di solidarietà (art. 1 Legge 29 dicembre 1984, n.863). Per l‟anno 2005 l‟evento potrà essere gestito congiuntamente agli eventi di Cassa Integrazione. A decorrere dal 1/1/2006 dovrà essere gestito distintamente." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "DVV", Descrizione ="Periodi di congedo vittime di violenza di genere art. 24 D.Lgs n. 80/2015 usufruito su base giornaliera" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "COR", Descrizione ="Cassa Integrazione Guadagni Ordinaria Richiesta" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "CSR", Descrizione ="Cassa Integrazione Guadagni Straordinaria Richiesta" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "CDR", Descrizione ="Cassa Integrazione Guadagni in Deroga Richiesta" });

            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "AOR", Descrizione = "Ass. ordinario. Circ. n. 170/2017. " });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "AOA", Descrizione = "Ass. ordinario FSBA. Circ. n. 20/2019. " });

            // AGGIUNTI MV
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MV2", Descrizione = "Congedo parentale di cui all’articolo 23,comma 1, del DL n. 18 del 17 / 03 / 2020 riferito a figli di età non superiore a dodici anni.Circ.n. 45 / 2020 " });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MV3", Descrizione = "Congedo parentale di cui all’articolo 23, comma 5, del DL n. 18 del 17/03/2020, privo di limite di età, e riferito a figli con disabilità in situazione di gravità accertata ai sensi dell’articolo 4, comma 1, della L. n. 104/1992, iscritti a scuole di ogni ordine e grado o ospitati in centri diurni a carattere assistenziale. Circ. n. 45/2020 " });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MV4", Descrizione = "Estensione di cui all’articolo 24 del DL n. 18 del 17/03/2020 dei giorni di permesso previsti dall’articolo 33, commi 3 e 6, della L. n. 104/92; il codice identifica la fruizione giornaliera. Circ. n. 45/2020  " });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MV5", Descrizione = "Estensione di cui all’articolo 24 del DL n. 18 del 17/03/2020 dei giorni di permesso previsti dall’articolo 33, commi 3 e 6, della L 104/92; il codice identifica la fruizione oraria. Circ. n. 45/2020" });



            // AGGIUNTI MZ
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MZ2", Descrizione = "DL n. 30/2021 – art. 2 – Congedo 2021 per genitori. Circ. n. 63/2021" });

            // ALTRI CODICI
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "AUA", Descrizione = "Ammortizzatore Unico Alluvionati" });


            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "RA1", Descrizione = "Giorni/ore di permesso mensili di cui all’articolo 33, comma 3, della legge n.\r\n104/1992 per assistere coniuge, convivente di fatto, persona legata da unione civile,\r\nparenti e affini entro il terzo grado con disabilità grave. Circolare n.39/2023." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MD1", Descrizione = "Congedo straordinario per assistere coniuge, convivente di fatto, persona legata da unione civile, parenti e affini entro il terzo grado con disabilità grave;" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "XB3", Descrizione = "Permessi orari per figli con disabilità grave fino al terzo anno di vita del bambino di cui all’articolo 42, comma 1, del D. lgs n. 151/2001. Contribuzione figurativa su retribuzione convenzionale di cui all’articolo 35, comma 2, del D.lgs n. 151/2001." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "PG1", Descrizione = "Periodi di congedo parentale in modalità giornaliera indennizzatiin misura dell’80 per\r\ncento della retribuzione (Art.1, comma 359, della legge 29 dicembre 2022, n.197)\r\nnella misura di un mese fino al sesto anno di vita del bambino. Circolare n.45/2023." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "PG2", Descrizione = "Periodi di congedo parentale in modalità oraria indennizzati in misura dell’60 per\r\ncento della retribuzione (dell’80 per cento per il solo anno 2024) di cui all’articolo 1,\r\nco. 179, L. n. 213/2023 nella misura di un mese fino al sesto anno di vita del\r\nbambino. Circolare n. 57/2024." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "PG3", Descrizione = "Periodi di congedo parentale in modalità giornaliera indennizzati in misura del 60 per\r\ncento della retribuzione (dell’80 per cento per il solo anno 2024) di cui all’articolo 1,\r\nco. 179, L. n. 213/2023 nella misura di un mese fino al sesto anno di vita del\r\nbambino. Circolare n. 57/2024." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "PG4", Descrizione = "Periodi di congedo parentale in modalità oraria indennizzati in misura dell’80 per\r\ncento della retribuzione nella misura massima di tre mesi fino al sesto anno di vita\r\ndel bambino di cui all’articolo 34, comma 1 del D.Lgs. n. 151/2001 come modificato\r\ndalla legge n. 207/2024." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "PG5", Descrizione = "Periodi di congedo parentale in modalità giornaliera indennizzati in misura dell’80\r\nper cento della retribuzione nella misura massima di tre mesi fino al sesto anno di\r\nvita del bambino di cui all’articolo 34, comma 1 del D.Lgs. n. 151/2001 come\r\nmodificato dalla legge n. 207/2024." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "QB5", Descrizione = "Permessi orari (disciplinati dall’art. 33, comma 6, della legge n. 104/1992) fruiti dal\r\nlavoratore con disabilità grave. Contribuzione figurativa su retribuzione\r\nconvenzionale di cui all’articolo 35, comma 2, del D.lgs. n. 151/2001. Circolare\r\nn.39/2023." });
            return LModelRicercaEventi;
        }
        //*****
        #region  DEFINIZIONE VERIFICHE
        private bool VerificaAnnoMeseUniemensdip(string annomese)
        {
            // A null or empty string is treated as invalid rather than throwing.
            if (String.IsNullOrEmpty(annomese)) return false;
            if (annomese.Length != 7) return false;
            // The regex is not anchored, but the length check above and the separator check below
            // together limit the accepted strings to the form "YYYY-MM", e.g. "2024-03".
            if (!Regex.IsMatch(annomese, @"\d\d\d\d-\d\d")) return false;
            // This check is needed because the pattern alone would also match the digits further
            // inside a longer string; with length 7 and the dash at index 4, positions 0–3 and 5–6
            // must be the digits the regex matched.
            if (annomese.Substring(4, 1) != "-") return false;
            // Convert.ToInt32 cannot fail here because the checks above guarantee four digits for
            // the year and two for the month.
            int anno = Convert.ToInt32(annomese.Substring(0, 4));
            // Years outside 2005–2040 are rejected, so "2004-12" fails even though it is well
            // formed.
            if (anno < 2005 || anno > 2040) return false;
            int mese = Convert.ToInt32(annomese.Substring(5, 2));
            // A month of "00" or above "12" is rejected; "2024-13" returns false.
            if (mese <= 0 || mese > 12) return false;
            return true;
        }
        #endregion
        #endregion
        #region CREA PANNELLO AZIENDA
        public void CreaPannelloUniemens()
        {
            // The panel is emptied before the buttons are added, so calling this method again does
            // not duplicate them.
            Pannello.Svuota();
            // The panel starts hidden; each button handler below hides it again before showing bridator
            // page.
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            StackPanelBoolProperty = true ;
            Pannello.AggiungiBottone("Settimane", RichiamoPannelloSettimane);
            Pannello.AggiungiBottone("Giorni", RichiamoPannelloGiorni);
            Pannello.AggiungiBottone("CIG", RichiamoPannelloCig);
            Pannello.AggiungiBottone("TFR", RichiamoPannelloTFR);
            Pannello.AggiungiBottone("Variazioni retributive", RichiamoPannelloVR);
            Pannello.AggiungiBottone("Mese precedente", RichiamoPannelloMP);
        }
        #endregion
        #region RICHIAMA PANNELLI UNIEMENS
        /// <summary>
        /// Metodo che richiama il pannello Settimane
        /// </summary>

        public void RichiamoPannelloSettimane()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            // The week events are loaded before the page is shown so that the page opens on
            // current data.
            CaricaEventiperSettimana();
            InfoPage.VediPage<UC.UCUniemensSettimane>(ListaUC,this);
        }
        /// <summary>
        /// Metodo che richiama il pannello Giorni
        /// </summary>
        public void RichiamoPannelloGiorni()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            // Same order as for the weeks: load the day events, then show the page.
            CaricaEventiperGiorno();
            InfoPage.VediPage<UC.UCUniemensGiorniVisualizza>(ListaUC, this);
        }
        /// <summary>
        /// Metodo che richiama il pannello CIG
        /// </summary>
        private void RichiamoPannelloCig()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UC.UCUniemensCIGVisualizza>(ListaUC, this);
        }
        /// <summary>
        /// Metodo che richiama il pannello TFR
        /// </summary>
        private void RichiamoPannelloTFR()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UC.UCUniemensTFR>(ListaUC, this);
        }
        /// <summary>
        /// Metodo che richiama il pannello DATI RETRIBUTIVI
        /// </summary>
        private void RichiamoPannelloVR()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            // The causal list is built only once and kept for later openings of the panel; if it
            // already exists it is not rebuilt, so a list set elsewhere is kept as it is.
            if (LUniemensVariazioniCausali == null)
            {
                LUniemensVariazioniCausali = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                // The Id values run 1 to 8 in the same order as the entries.
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 1, Codice = "AUMIMP", Descrizione = "Aumento imponibile" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 2, Codice = "AUMMAS", Descrizione = "Aumento quota impon. eccedente massimale" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 3, Codice = "DIMIMP", Descrizione = "Diminuzione imponibile per eventi" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 4, Codice = "DIMMAS", Descrizione = "Diminuzione quota impon eccedente massimale" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 5, Codice = "FERIE", Descrizione = "Fruizione delle ferie assoggettate" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 6, Codice = "ROL", Descrizione = "Fruizione dei permessi assoggettati" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 7, Codice = "IMPNEG", Descrizione = "Diminuzione imponibile errata corresponsione" });   // 19/04/2023 AGGIUNTO NUOVI CODICI
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 8, Codice = "FRIBEN", Descrizione = "Recupero Fringe Benefits" });
            }

            InfoPage.VediPage<UC.UCUniemensVariazioniVisualizza>(ListaUC, this);
        }

        /// <summary>
        /// Metodo che richiama il pannello MESE PRECEDENTE
        /// </summary>
        private void RichiamoPannelloMP()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;


            InfoPage.VediPage<UC.UCUniemensMesePrecVisualizza>(ListaUC, this);
        }
        #endregion

        private string DataUniemens(DateTime data)
        {
             // Produces ISO-style "yyyy-MM-dd" independent of the current culture; for 5 March
             // 2024 the result is "2024-03-05".
             return data.Year.ToString("0000") + "-" + data.Month.ToString("00") + "-" + data.Day.ToString("00");
        }

        #endregion


        /// <summary>
        /// Exposes the info-deletion check in the object-parameter form a command's CanExecute
        /// takes; the argument is ignored.
        /// </summary>
        private bool CanCancellaInfoAggiuntive(object o) => CanCancellaUniemensdipInfoAgg();

        public delegate void FineCreazioneFile();

        /// <summary>
        /// Values are pinned to 1 and 2, so renumbering changes what stored rows and comparisons
        /// mean.
        /// </summary>
        public enum uniemensdebitocreditogestiontipo : int
        {
            Azienda = 1,
            Dipendente = 2,
        }
    }
}
