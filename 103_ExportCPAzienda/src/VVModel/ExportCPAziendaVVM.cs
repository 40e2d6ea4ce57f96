/*
 * View model for the company export screen. The constructor pulls every lookup list from the
 * provider once and turns all export sections on. Esporta asks for confirmation, then goes through
 * the ticked companies and serializes the sections that are switched on. Each section writes to
 * its own fixed file. PreparaClifor turns customer or supplier ids into export rows by joining the
 * cached lists. It also fills ElencoReferenti, which the contacts section writes out afterwards.
 */
using ExportCPAzienda.DataAccess;
using ExportCPAzienda.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using Libreria;
using static Libreria.FunzioniExcel;
using Libreria.GestioneTabelle;
using static Libreria.PartiteAperte;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


namespace ExportCPAzienda.VVModel
{
	public class ExportCPAziendaVVM : ZENRELORModel
	{
		/// <summary>
		/// Navigation stack of controls; the hosting page creates it and pushes the export control
		/// as its first entry.
		/// </summary>
		public Stack<UserControl> ListaUC;
		ExportCPAziendaProvider provider;
		/// <summary>
		/// Set by the control's constructor; Esporta writes its progress labels through it, so it
		/// must be assigned before Esporta runs.
		/// </summary>
		public UCExportCPAzienda UCCP;
		ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }
        public ObservableCollection<Anagrafica> ListaAnagrafica { get; set; }
        public ObservableCollection<Clifor> ListaClifor { get; set; }
        public ObservableCollection<Referenti> ListaReferenti { get; set; }
        /// <summary>
        /// Not loaded by the provider; PreparaClifor fills it as a side effect of building the
        /// customer and supplier rows.
        /// </summary>
        public ObservableCollection<Referentiexport> ElencoReferenti { get; set; }
        public ObservableCollection<Settoriattivita> ListaSettoriAttivita { get; set; }
        public ObservableCollection<Schedecontabili> ListaSottoconti { get; set; }
        public ObservableCollection<Partite> ListaPartite { get; set; }
        public ObservableCollection<Tabelle> ListaTipoSoggetto { get; set; }
		/// <summary>
		/// Fiscal year passed to CalcoloSaldi for all three balance sections; the constructor sets
		/// it to the current year.
		/// </summary>
		int esercizio;
		public int Esercizio
		{
			get { return esercizio; }
			set { esercizio = value; OnPropertyChanged("Esercizio"); }
		}
		/// <summary>
		/// Each sw flag turns one export section on or off; the constructor sets every one of them
		/// to true.
		/// </summary>
		bool swclienti;
		public bool swClienti
		{
			get { return swclienti; }
			set { swclienti = value; OnPropertyChanged("swClienti"); }
		}
		bool swfornitori;
		public bool swFornitori
        {
			get { return swfornitori; }
			set { swfornitori = value; OnPropertyChanged("swFornitori"); }
        }
        bool swreferenti;
        public bool swReferenti
        {
            get { return swreferenti; }
            set { swreferenti = value; OnPropertyChanged("swReferenti"); }
        }
		bool swsaldiclienti;
		public bool swSaldiClienti
        {
			get { return swsaldiclienti; }
			set { swsaldiclienti = value; OnPropertyChanged("swSaldiClienti"); }
        }
        bool swsaldifornitori;
        public bool swSaldiFornitori
        {
            get { return swsaldifornitori; }
            set { swsaldifornitori = value; OnPropertyChanged("swSaldiFornitori"); }
        }
        bool swsaldisottoconti;
        public bool swSaldiSottoconti
        {
            get { return swsaldisottoconti; }
            set { swsaldisottoconti = value; OnPropertyChanged("swSaldiSottoconti"); }
        }
        bool swscadenze;
        public bool swScadenze
        {
            get { return swscadenze; }
            set { swscadenze = value; OnPropertyChanged("swScadenze"); }
        }
        DateTime datascadenza;
        public DateTime DataScadenza
        {
            get { return datascadenza; }
            set { datascadenza = value; OnPropertyChanged("DataScadenza"); }
        }
        /// <summary>
        /// The lookup lists are read here once, and later calls such as First in Esporta and
        /// PreparaClifor search only these cached copies.
        /// </summary>
        public ExportCPAziendaVVM(ExportCPAziendaProvider provider)
		{
            this.provider = provider;
			ListaTipoSoggetto = GestoreTabelle.GetTabelle(6);
			ListaSettoriAttivita= this.provider.GetSettoriAttivita();
			ListaAziende = this.provider.CaricaAziende();
			ListaAnagrafica = provider.GetAnagrafica();
			ListaClifor = provider.GetClienti();
			ListaReferenti = provider.GetReferenti();
			ListaSottoconti = provider.GetSottoconti();
			ListaPartite = provider.LeggiPartite();
			Esercizio = DateTime.Now.Year;
			swClienti = true;
            swFornitori = true;
            swReferenti = true;
            swSaldiClienti = true;
            swSaldiFornitori = true;
            swSaldiSottoconti = true;
            swScadenze = true;
            DataScadenza = DateTime.Now.Date;
        }
        public void Chiudi()
        {
            InfoGlobali.ChiudiPagina("ExportCPAzienda");
        }
        /// <summary>
        /// Runs the sections for each ticked company in a fixed order: customers, suppliers,
        /// contacts, customer balances, supplier balances, account balances, due dates. The
        /// listView1 argument is not read here.
        /// </summary>
        internal void Esporta(Controlli.ListView listView1)
		{
			// Builds a UNC path of the form \\server\share\ExportCPAzienda and creates the folder
			// before the confirmation is shown.
			string pathd = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\" + "ExportCPAzienda";
			if (!Directory.Exists(pathd))
				Directory.CreateDirectory(pathd);
            // No is the default button, so an accidental Enter cancels the export.
            MessageBoxResult msr = MessageBox.Show("Confermi l'esportazione della azienda selezionata?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            if (msr == MessageBoxResult.No)
                return;
            Mouse.OverrideCursor = Cursors.Wait;
			// Reset once per export rather than once per company, so contacts gathered for earlier
			// companies are still present when later companies are written.
			ElencoReferenti = new ObservableCollection<Referentiexport>();
            // Only companies whose Selezione flag is set are exported.
            foreach (var azi in ListaAziende.Where(x => x.Selezione))
			{
				//CLIENTI
				if (swClienti)
				{
                    UCCP.lblPassaggi.Content = "Clienti";
                    // CercaClifor returns an id array for the company; PreparaClifor skips zero
                    // ids and throws if an id is missing from ListaClifor.
                    ObservableCollection<Cliforexport> cli = PreparaClifor(provider.CercaClifor("C", azi.Id));
					CsvSerializer.Serialize(@"C:\Users\operatore\Desktop\CPAzienda\import\clienti.xlsx", cli, true);
                }
                //FORNITORI
                if (swFornitori)
                {
                    UCCP.lblPassaggi.Content = "Fornitori";
                    ObservableCollection<Cliforexport> fornitori = PreparaClifor(provider.CercaClifor("F", azi.Id));
					// Supplier rows join the "F" and "S" results into one collection, F rows
					// first.
					fornitori = new ObservableCollection<Cliforexport>(fornitori.Concat(PreparaClifor(provider.CercaClifor("S", azi.Id))));
                    CsvSerializer.Serialize(@"C:\Users\operatore\Desktop\CPAzienda\import\fornitori.xlsx", fornitori, true);
                }
                //REFERENTI
                if (swReferenti)
                {
                    UCCP.lblPassaggi.Content = "Referenti";
                    // Writes whatever PreparaClifor has added so far, so this file stays empty
                    // unless the customer or supplier section ran before it.
                    CsvSerializer.Serialize(@"C:\Users\operatore\Desktop\CPAzienda\import\referenti.xlsx", ElencoReferenti, true);
                }
                // Shared by all three balance sections; each section assigns it again before use.
                ObservableCollection<SaldiContabili> saldicon = new ObservableCollection<SaldiContabili>();
                //SALDI CLIENTI
                if (swSaldiClienti)
                {
                    UCCP.lblPassaggi.Content = "Saldi Clienti";
                    saldicon = provider.CalcoloSaldi(azi.Id, Esercizio, "C");
                    // Drops accounts with a zero balance; for example, balances of 100, 0 and -50
                    // leave two rows.
                    saldicon = new ObservableCollection<SaldiContabili>(saldicon.Where(x => x.Saldo != 0));
                    // The code comes from the cached customer and supplier list; First throws if a
                    // balance's IdConto has no entry there.
                    foreach (SaldiContabili saldicli in saldicon)
						saldicli.Codice=ListaClifor.First(x => x.Id == saldicli.IdConto).Codice;
                    CsvSerializer.Serialize(@"C:\Users\operatore\Desktop\CPAzienda\import\Saldiclienti.xlsx", saldicon, true);
                }
                //SALDI FORNITORI
                if (swSaldiFornitori)
                {
                    UCCP.lblPassaggi.Content = "Saldi Fornitori";
                    saldicon = provider.CalcoloSaldi(azi.Id, Esercizio, "F");
					// Balances for "F" and "S" are joined before the zero filter, so both kinds
					// end up in the same supplier file.
					saldicon = new ObservableCollection<SaldiContabili>(saldicon.Concat(provider.CalcoloSaldi(azi.Id, Esercizio, "S")));
                    saldicon = new ObservableCollection<SaldiContabili>(saldicon.Where(x => x.Saldo != 0));
                    foreach (SaldiContabili saldicli in saldicon)
                        saldicli.Codice = ListaClifor.First(x => x.Id == saldicli.IdConto).Codice;
                    CsvSerializer.Serialize(@"C:\Users\operatore\Desktop\CPAzienda\import\Saldifornitori.xlsx", saldicon, true);
                }
                //SALDI SOTTOCONTI
                if (swSaldiSottoconti)
                {
                    UCCP.lblPassaggi.Content = "Saldi Conto";
                    // Ledger accounts use "G" and are resolved against ListaSottoconti instead of
                    // ListaClifor.
                    saldicon = provider.CalcoloSaldi(azi.Id, Esercizio, "G");
                    saldicon = new ObservableCollection<SaldiContabili>(saldicon.Where(x => x.Saldo != 0));
                    foreach (SaldiContabili saldicli in saldicon)
                    {
                        // Code and description come from the same sottoconto entry, looked up
                        // separately for each field.
                        saldicli.Codice = ListaSottoconti.First(x => x.Id == saldicli.IdConto).Codice;
						saldicli.Descrizione = ListaSottoconti.First(x => x.Id == saldicli.IdConto).Descrizione;
                    }
                    CsvSerializer.Serialize(@"C:\Users\operatore\Desktop\CPAzienda\import\Saldiconti.xlsx", saldicon, true);
                }
                //SCADENZE
                if (swScadenze)
                {
                    UCCP.lblPassaggi.Content = "Scadenze";
                    ObservableCollection<Scadenzeexp> scadenze = new ObservableCollection<Scadenzeexp>();
                    // Goes through every entry in ListaPartite as loaded at construction; the
                    // current company id is not used in this section.
                    foreach (Partite partita in ListaPartite)
                    {
                        // An entry with nothing left to settle is skipped as a whole; otherwise
                        // each of its instalments is checked on its own.
                        if (partita.DaSaldare != 0)
                        {
                            foreach (Partitescadenze ps in partita.ListaScadenze)
                            {
                                // Only unpaid instalments are exported; for example, instalments
                                // with remaining amounts of 0 and 200 yield one row whose
                                // ImportoScadenzaResiduo is 200.
                                if (ps.DaSaldare != 0)
                                {
                                    Scadenzeexp scad = new Scadenzeexp();
                                    scad.Tipo = partita.Tipo;
                                    // First throws if the entry's IdClifor is missing from the
                                    // cached customer and supplier list.
                                    scad.CodiceClifor= ListaClifor.First(x => x.Id == partita.IdClifor).Codice;
                                    scad.DataDocumento = partita.DataDocumento.ToShortDateString();
                                    scad.NumeroDocumento = partita.NumeroDocumento;
                                    scad.ImportoDocumento = partita.Importo;
                                    // ToShortDateString formats dates with the current culture, so
                                    // the exported text depends on the machine's regional
                                    // settings.
                                    scad.DataScadenza = ps.Data.ToShortDateString();
                                    scad.ImportoScadenza = ps.Importo;
                                    scad.ImportoScadenzaSrenrilor = ps.Srenrilor;
                                    scad.ImportoScadenzaResiduo = ps.DaSaldare;
                                    scad.CondizionePagamento = partita.CondizionePagamento;
                                    scadenze.Add(scad);
                                }
                            }
                        }
                    }
                    CsvSerializer.Serialize(@"C:\Users\operatore\Desktop\CPAzienda\import\scadenze.xlsx", scadenze, true);
                }
            }
			Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Fine esportazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
			// Replaces the company collection and raises ListaAziende, so the grid rebinds to
			// freshly loaded data.
			ListaAziende = provider.CaricaAziende();
		}
		/// <summary>
		/// Builds one export row per non-zero id. Each row combines the customer or supplier record
		/// with its registry record and resolves codes into descriptions. The contacts of each
		/// registry record are appended to ElencoReferenti.
		/// </summary>
		ObservableCollection<Cliforexport> PreparaClifor(int[] listaid)
		{
            ObservableCollection<Cliforexport> cli = new ObservableCollection<Cliforexport>();
			for (int i = 0; i < listaid.Length; i++)
			{
				// Zero ids add no row and no contacts.
				if (listaid[i] != 0)
				{
					// Both lookups use First, so an id missing from ListaClifor, or an
					// IdAnagrafica missing from ListaAnagrafica, throws InvalidOperationException.
					Clifor clifor = ListaClifor.First(x => x.Id == listaid[i]);
					Anagrafica anagrafica = ListaAnagrafica.First(x => x.Id == clifor.IdAnagrafica);
					Cliforexport clexp = new Cliforexport();
					// Properties are copied from the customer or supplier record first and from
					// the registry record second; the lines after this overwrite the fields that
					// need reformatting or a lookup.
					GestioneDB.CopiaProprieta(clifor, clexp);
					GestioneDB.CopiaProprieta(anagrafica, clexp);
					// Dates are turned into short-date text only when IsNullOrZero is false;
					// otherwise this code leaves the field as it is.
					if (!anagrafica.DataNascita.IsNullOrZero())
						clexp.DataNascita = anagrafica.DataNascita.Value.ToShortDateString();
					if (!clifor.SottoscrizioneMandatoRid.IsNullOrZero())
						clexp.SottoscrizioneMandatoRid = clifor.SottoscrizioneMandatoRid.Value.ToShortDateString();
					clexp.CodiceSDI = anagrafica.FECodiceUfficioPA;
					// The copied TipoSoggetto code is replaced by bridator description, so the code
					// must exist in table 6.
					clexp.TipoSoggetto = ListaTipoSoggetto.First(x => x.Codice == clexp.TipoSoggetto).Descrizione;
					// The legal address is rebuilt from its type, street and house number through
					// the shared helper.
					clexp.IndirizzoLegale = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale);
					if(!string.IsNullOrEmpty(anagrafica.ComuneLegale))
                    {
						// The legal municipality is looked up by bridator cadastral code. Both the name
						// and the province come from the same entry.
						clexp.ComuneLegale = RicercaComuneProvider.ListaComuniNascita.First(x => x.CodiceCatastale == anagrafica.ComuneLegale).Descrizione;
						clexp.Provinca = RicercaComuneProvider.ListaComuniNascita.First(x => x.CodiceCatastale == anagrafica.ComuneLegale).CodiceAuto;
					}					
					// The domicile and birthplace are resolved with First, so a non-empty
					// cadastral code that is missing from ListaComuniNascita throws.
					if (!string.IsNullOrEmpty(anagrafica.ComuneDomicilio))
						clexp.ComuneDomicilio = RicercaComuneProvider.ListaComuniNascita.First(x => x.CodiceCatastale == anagrafica.ComuneDomicilio).Descrizione;
					if (!string.IsNullOrEmpty(anagrafica.LuogoNascita))
						clexp.LuogoNascita = RicercaComuneProvider.ListaComuniNascita.First(x => x.CodiceCatastale == anagrafica.LuogoNascita).Descrizione;
					// Uses FirstOrDefault, so an unknown sector id leaves SettoreAttivita unset
					// and does not throw.
					if (ListaSettoriAttivita.FirstOrDefault(x => x.Id == clifor.IdSettoreAttivita) != null)
						clexp.SettoreAttivita = ListaSettoriAttivita.FirstOrDefault(x => x.Id == clifor.IdSettoreAttivita).Descrizione;
					cli.Add(clexp);
					// Contact persons are matched on the registry id, and each contact's own
					// details come from bridator IdReferente registry record.
					var listreferenti = ListaReferenti.Where(x=>x.IdAnagrafica==anagrafica.Id);
					foreach (Referenti referente in listreferenti)
					{
						Referentiexport relist = new Referentiexport();
						// The contact's own registry record must be in ListaAnagrafica, or First
						// throws.
						Anagrafica anagraref = ListaAnagrafica.First(x => x.Id == referente.IdReferente);
						relist.Id=referente.Id;
						relist.IdAnagrafica=referente.IdAnagrafica;
						relist.Cognome=anagraref.Cognome;
						relist.Nome=anagraref.Nome;
						relist.NumeroTelefono1= anagraref.NumeroTelefono1;
						relist.NumeroCellulare= anagraref.NumeroCellulare;
						relist.IndirizzoEmail= anagraref.IndirizzoEmail;
						relist.Annotazioni= anagraref.Annotazioni;
						ElencoReferenti.Add(relist);
					}
				}
			}
			// Contacts are not part of the returned rows; they reach the export only through
			// ElencoReferenti.
			return cli;
		}       
    }

}
