/*
 * Holds the state of the sheet-numbering form and builds the numbered sheets for printing. The
 * constructor loads the companies and the fixed list of register types, then ImpostaAzienda fills
 * the activities and the year for the current company; it runs again each time the company
 * changes. Stampa checks the input, composes one header string from the company, office address,
 * tax code and register name, adds one row per sheet number in the chosen range, and hands the
 * rows and seven named parameters to ElsatixRepo, whose report file depends on StampaswVerticale.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using NumerazioneFogli.Model;
using System.Linq;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using NumerazioneFogli.DataAccess;
using Varie = GestioneAnagrafica.Varie;

namespace NumerazioneFogli.VVModel
{
    public class NumerazioneFogliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of controls shown by the page; Page1 creates it with capacity 20 and pushes the
        /// first UCNumerazioneFogli.
        /// </summary>
        public Stack<UserControl> ListaUC;
        NumerazioneFogliProvider provider;
        /// <summary>
        /// Set by the UCNumerazioneFogli constructor; ImpostaAzienda uses it only when it is not
        /// null.
        /// </summary>
        public UCNumerazioneFogli UCNF;
        int stampaesercizio;
        int stampanumeroiniziale;
        int stampanumerofinale;
        string stampatiporegistro;
        string stampadescrizione;
        bool stampaswriepilogo;
        bool stampaswverticale;
        /// <summary>
        /// False while Stampa builds and shows the report, true otherwise; the constructor sets it
        /// true.
        /// </summary>
        bool swstampa;
        Aziende aziendacorrente;
        ObservableCollection<Aziendeattivita> listaattivita;
        Aziendeattivita attivitacorrente;
        ObservableCollection<Aziende> listaaziende;
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Each property setter stores the value and raises PropertyChanged with its own name, even
        /// when the value has not changed.
        /// </summary>
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            set { stampaesercizio = value; OnPropertyChanged("StampaEsercizio"); }
        }
        public int StampaNumeroIniziale
        {
            get { return stampanumeroiniziale; }
            set { stampanumeroiniziale = value; OnPropertyChanged("StampaNumeroIniziale"); }
        }
        public int StampaNumeroFinale
        {
            get { return stampanumerofinale; }
            set { stampanumerofinale = value; OnPropertyChanged("StampaNumeroFinale"); }
        }
        public string StampaTipoRegistro
        {
            get { return stampatiporegistro; }
            set { stampatiporegistro = value; OnPropertyChanged("StampaTipoRegistro"); }
        }
        public string StampaDescrizione
        {
            get { return stampadescrizione; }
            set { stampadescrizione = value; OnPropertyChanged("StampaDescrizione"); }
        }
        public bool StampaswRiepilogo
        {
            get { return stampaswriepilogo; }
            set { stampaswriepilogo = value; OnPropertyChanged("StampaswRiepilogo"); }
        }
        public bool StampaswVerticale
        {
            get { return stampaswverticale; }
            set { stampaswverticale = value; OnPropertyChanged("StampaswVerticale"); }
        }
        public bool swStampa
        {
            get { return swstampa; }
            set { swstampa = value; OnPropertyChanged("swStampa"); }
        }
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set { aziendacorrente = value; OnPropertyChanged("AziendaCorrente"); }
        }
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set { listaattivita = value; OnPropertyChanged("ListaAttivita"); }
        }
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); }
        }
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }
        /// <summary>
        /// Unlike the other properties, this one raises no change notice; it is filled once in the
        /// constructor and only read after that.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoRegistri { get; set; }
        public NumerazioneFogliVVM(NumerazioneFogliProvider provider)
        {
            this.provider = provider;
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // The starting company is the one whose id is held in InfoGlobali.IdAziendaCorrente.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            ListaTipoRegistri=new ObservableCollection<Tabelle>();
            // Codes are two-digit strings; Stampa looks up a description by StampaTipoRegistro
            // with First, so the selected type must be one of these codes.
            ListaTipoRegistri.Add(new Tabelle() { Codice = "01", Descrizione = "Registro IVA acquisti" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "02", Descrizione = "Registro IVA vendite" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "03", Descrizione = "Registro IVA corrispettivi" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "04", Descrizione = "Registro Liquidazione IVA" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "05", Descrizione = "Giornale bollato" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "06", Descrizione = "Libro Inventario" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "07", Descrizione = "Libro adunanze e deliberazioni soci" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "08", Descrizione = "Libro soci" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "09", Descrizione = "Libro adunanze/delibere amministrazioni" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "10", Descrizione = "Libro adunanza/delibere collegio sindacale" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "11", Descrizione = "Registro Cronologico incassi/pagamenti" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "12", Descrizione = "Registro Beni ammortizzabili" });
            ListaTipoRegistri.Add(new Tabelle() { Codice = "13", Descrizione = "Registro onorario" });
            // Code 14 is the free register: Stampa refuses to print it without a
            // StampaDescrizione.
            ListaTipoRegistri.Add(new Tabelle() { Codice = "14", Descrizione = "Libero" });
            // At this point UCNF is still null, since the control is built after the view model,
            // so the focus step in ImpostaAzienda does nothing.
            ImpostaAzienda();
            StampaNumeroIniziale = 1;
            // The default range 1 to 999999 covers every six-digit sheet number.
            StampaNumeroFinale = 999999;
            StampaTipoRegistro = "14";
            StampaswRiepilogo = true;
            StampaswVerticale = false;
            swStampa = true;
        }
        public void ImpostaAzienda()
        {
            // Reloads the activities for AziendaCorrente; its Id is read directly, so a current
            // company must be set before this runs.
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);
            // The leading empty item has Id 0 and is skipped; with no real activities
            // AttivitaCorrente becomes null and Stampa uses the company's own address.
            AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
            // The year comes from the company's EsercizioCorrente, or from the system clock when
            // that value is null or zero.
            if (FunzioniNumeriche.IsNullOrZero(AziendaCorrente.EsercizioCorrente))
                StampaEsercizio = System.DateTime.Now.Year;
            else
                StampaEsercizio = (int)AziendaCorrente.EsercizioCorrente;
            if(UCNF!=null)
                UCNF.txtEsercizio.Focus();
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        internal void Stampa()
        {
            // Checks run in order, and each one stops the print with a message: a free register
            // (code 14) needs a description, then the range must not run backwards.
            if (StampaTipoRegistro == "14" && string.IsNullOrEmpty(StampaDescrizione))
            {
                MessageBox.Show("Inserire descrizione registro",InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Equal numbers are allowed and give one sheet; a range of 5 to 3, for example, is
            // rejected.
            if (StampaNumeroFinale < StampaNumeroIniziale)
            {
                MessageBox.Show("Numero fogli errati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            swStampa = false;
            Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            // sede stays a new empty Anagrafica when there is no activity, but in that case only
            // the company's own record is read below.
            Anagrafica sede = new Anagrafica();
            if (AttivitaCorrente != null)
                sede = GestioneAnagraficaProvider.GetAnagrafica(AttivitaCorrente.IdAnagraficaSede);
            string intestazione = string.Empty;
            // Any typed description replaces the table description, whatever the register type.
            string registro = ListaTipoRegistri.First(x => x.Codice == StampaTipoRegistro).Descrizione;
            if (!string.IsNullOrEmpty(StampaDescrizione))
                registro = StampaDescrizione;
            // With StampaEsercizio 0, sheet 42 reads "Foglio 000042"; with a non-zero year, the
            // year and a slash come before the number.
            string foglio = "Foglio ";
            if (StampaEsercizio != 0)
                foglio = foglio + StampaEsercizio.ToString() +"/";
            // The header joins the company name, the address with the comune description, the VAT
            // number (or the fiscal code when there is none) padded by twelve spaces, and the
            // register name.
            intestazione = AziendaCorrente.RagionprineVane.Trim() + " ";
            string sedprinevane = string.Empty;
            // The address is the company's legal one when there is no activity, otherwise the
            // legal address of the activity's office; sedprinevane keeps the same text for the
            // Indirizzo parameter.
            if (AttivitaCorrente == null)
            {
                intestazione = intestazione + anagrafica.IndirizzoLegaleCompleto.Trim() + " " + Varie.DescrizioneComuneCompleta(anagrafica.CapLegale, anagrafica.ComuneLegale, anagrafica.LocalitaLegale).Trim() + " ";
                sedprinevane = anagrafica.IndirizzoLegaleCompleto.Trim() + " " + Varie.DescrizioneComuneCompleta(anagrafica.CapLegale, anagrafica.ComuneLegale, anagrafica.LocalitaLegale).Trim() + " ";
            }
            else
            {
                intestazione = intestazione + sede.IndirizzoLegaleCompleto.Trim() + " " + Varie.DescrizioneComuneCompleta(sede.CapLegale, sede.ComuneLegale, sede.LocalitaLegale).Trim() + " ";
                sedprinevane =  sede.IndirizzoLegaleCompleto.Trim() + " " + Varie.DescrizioneComuneCompleta(sede.CapLegale, sede.ComuneLegale, sede.LocalitaLegale).Trim() + " ";
            }
            if (!string.IsNullOrEmpty(AziendaCorrente.PartitaIva))
                intestazione = intestazione + AziendaCorrente.PartitaIva.Trim() +"            ";
            else
                intestazione = intestazione + AziendaCorrente.CodiceFiscale.Trim()+"            ";
            intestazione = intestazione + registro.Trim();
            ObservableCollection<ListaStampa> lista = new ObservableCollection<ListaStampa>();
            // One row per sheet, each with the same header; numbers are padded to six digits, so
            // the range 1 to 3 gives 000001, 000002 and 000003.
            for (int i = StampaNumeroIniziale; i <= StampaNumeroFinale; i++)
            {
                ListaStampa dr = new ListaStampa();
                dr.Intestazione = intestazione;
                dr.Foglio = foglio + i.ToString("000000");
                lista.Add(dr);
            }
            // The report also gets seven named values: register name, company name, address,
            // fiscal code, VAT number, page summary and the Riepilogo flag.
            List<ParametriReport> lp = new List<ParametriReport>();
            ParametriReport pr1 = new ParametriReport();
            pr1.Nome = "Registro";
            pr1.Valore = registro.Trim();
            lp.Add(pr1);
            ParametriReport pr2 = new ParametriReport();
            pr2.Nome = "RagionprineVane";
            pr2.Valore = AziendaCorrente.RagionprineVane.Trim();
            lp.Add(pr2);
            ParametriReport pr3 = new ParametriReport();
            pr3.Nome = "Indirizzo";
            pr3.Valore = sedprinevane.Trim();
            lp.Add(pr3);
            ParametriReport pr4 = new ParametriReport();
            pr4.Nome = "CodiceFiscale";
            if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale))
                pr4.Valore = AziendaCorrente.CodiceFiscale.Trim();
            else
                pr4.Valore = "";
            lp.Add(pr4);
            ParametriReport pr5 = new ParametriReport();
            pr5.Nome = "PartitaIVA";
            // An empty VAT number is sent as a single space, while an empty fiscal code is sent as
            // an empty string.
            if (string.IsNullOrEmpty(AziendaCorrente.PartitaIva))
                pr5.Valore = " ";
            else
                pr5.Valore = pr5.Valore = AziendaCorrente.PartitaIva.Trim(); 
            lp.Add(pr5);
            // The count is final minus initial plus one: the range 10 to 25 gives "SI COMPONE DI
            // 000016 PAGINE  DALLA N. 000010 ALLA N. 000025", with two spaces before DALLA.
            string pagina = "SI COMPONE DI " + (StampaNumeroFinale - StampaNumeroIniziale + 1).ToString("000000") + " PAGINE " +
                " DALLA N. " + StampaNumeroIniziale.ToString("000000") + " ALLA N. " + StampaNumeroFinale.ToString("000000");
            ParametriReport pr6 = new ParametriReport();
            pr6.Nome = "Pagina";
            pr6.Valore = pagina.ToString();
            lp.Add(pr6);
            ParametriReport pr7 = new ParametriReport();
            pr7.Nome = "Riepilogo";
            // The summary switch is passed as the letter S or N.
            if (StampaswRiepilogo)
                pr7.Valore = "S";
            else
                pr7.Valore = "N";
            lp.Add(pr7);
            ElsatixRepo dr1;
            // StampaswVerticale picks the report file: false uses NumerazioneFogli.rdlc and true
            // uses NumerazioneFogliVerticale.rdlc; the rows and parameters are the same either
            // way.
            if (StampaswVerticale == false)
                dr1 = new ElsatixRepo("NumerazioneFogli", lista, "NumerazioneFogli.rdlc", lp);
            else
                dr1 = new ElsatixRepo("NumerazioneFogli", lista, "NumerazioneFogliVerticale.rdlc", lp);
            dr1.Show();
            // swStampa is set back only after the Show call.
            swStampa = true;
        }
    }
}
