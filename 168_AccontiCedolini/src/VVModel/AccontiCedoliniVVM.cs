/*
 * View model shared by the list and edit controls for payroll advances, each tied to a payslip
 * type. Choosing a company, month or year sets off a chain of reloads: the company setter reloads
 * employees, and the month and year setters reload payslip types, which select the first type and
 * then reload advances. Aggiungi and Modifica set ItemCorrente, push the edit control through
 * ListaUC and create the save and delete commands. EsciPageGestione reloads the list, pops the
 * control and disposes those commands, so ListaUC must be set before any editing.
 */
using AccontiCedolini.DataAccess;
using AccontiCedolini.Model;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Main;
using Main.DataAccess;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace AccontiCedolini.VVModel
{
    public class AccontiCedoliniVVM: INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of the controls shown in the page. Page1 sets it after construction, and InfoPage
        /// uses it to push and pop the edit control.
        /// </summary>
        public Stack<UserControl> ListaUC;
     
        /// <summary>
        /// Both commands exist only between VediPageGestione and EsciPageGestione; they are created
        /// anew on each opening and disposed on exit.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        #region PROPERTE DA INTERFACCIA
        public event PropertyChangedEventHandler PropertyChanged;

       
        private Aziende aziendacorrente;
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                // A null company is ignored, so the previous selection and bridator employee list stay
                // in place.
                if (value != null)
                {
                    aziendacorrente = value;
                    CambioAziendaProvider cambioaziendaprovider = new CambioAziendaProvider();
                    // The global id is set before AggiornaUtenti and CaricaDipendenti run. The
                    // cast to short keeps company ids intact only in the range -32768 to 32767.
                    InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                    cambioaziendaprovider.AggiornaUtenti();
                    OnPropertyChanged("AziendaCorrente");
                    // The employee filter uses MeseCorrente and AnnoCorrente, which the
                    // constructor sets before the company, so the first load uses the current
                    // month.
                    CaricaDipendenti();
                }
            }
        }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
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
                // During construction this call returns early, because AnnoCorrente is still zero
                // when the month is set.
                CaricaCedolinitipi();
            }
        }

        private int annocorrente;
        public int AnnoCorrente
        {
            

            get { return annocorrente; }
            set
            {
                annocorrente = value;
                 CaricaCedolinitipi();
                OnPropertyChanged("AnnoCorrente");
            }
        }

        private Acconticedolini itemcorrente;
        public Acconticedolini ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        /// <summary>
        /// True while the edit control shows an advance created by Aggiungi, and false for one
        /// opened by Modifica.
        /// </summary>
        public bool NuovoItem = false;

        AccontiCedolini.DataAccess.AccontiCedoliniProvider provider;
       
        private ObservableCollection<Acconticedolini> listaacconticedolini;
        public ObservableCollection<Acconticedolini> ListaAccontiCedolini
        {
            get { return listaacconticedolini; }
            set { listaacconticedolini = value;
                OnPropertyChanged("ListaAccontiCedolini");
            }
        }


        /// <summary>
        /// Passed as it is to the provider's CaricaAccontiCedolini, together with the company id
        /// and the payslip type id.
        /// </summary>
        private Dipendenti dipendentefiltro;
        public Dipendenti DipendenteFiltro
        {
            get { return dipendentefiltro; }
            set
            {
                dipendentefiltro = value;
                OnPropertyChanged("DipendenteFiltro");
            }
        }


        /// <summary>
        /// Every employee of the current company; ListaDipendenti is the part of this list employed
        /// in the selected month.
        /// </summary>
        private ObservableCollection<Dipendenti> listadipendenticompleta;
        public ObservableCollection<Dipendenti> ListaDipendentiCompleta
        {
            get { return listadipendenticompleta; }
            set
            {
                listadipendenticompleta = value;
                OnPropertyChanged("ListaDipendentiCompleta");
            }
            
        }


        private ObservableCollection<Dipendenti> listadipendenti;
        public ObservableCollection<Dipendenti> ListaDipendenti
        {
            get { return listadipendenti; }
            set
            {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }
           
        }

        private ObservableCollection<Cedolinitipi> listacedolinitipi;
        public ObservableCollection<Cedolinitipi> ListaCedolinitipi
        {
            get { return listacedolinitipi; }
            set
            {
                listacedolinitipi = value;
                OnPropertyChanged("ListaCedolinitipi");
            }

        }



        /// <summary>
        /// Payslip type used to load advances and to stamp new ones; CaricaCedolinitipi resets it
        /// to the first type of each new list.
        /// </summary>
        private Cedolinitipi cedolinitipifiltro;
        public Cedolinitipi CedolinitipiFiltro
        {
            get { return cedolinitipifiltro; }
            set {

                 cedolinitipifiltro = value;
                OnPropertyChanged("CedolinitipiFiltro");
            }
        }


        #endregion

        #region COSTRUTTORE
        public AccontiCedoliniVVM(AccontiCedoliniProvider provider)
        {



            this.provider = provider;

            int mese; int anno;
           
            // Month and year are set first, so that setting AziendaCorrente afterwards can filter
            // employees by them.
            InfoGlobali.MeseAnnoCorrente(out mese, out anno,true);
            MeseCorrente = mese;
            AnnoCorrente = anno;

            ListaAziende = RicercaAziendaProvider.GetAziende();
            // When no company has the stored global id, FirstOrDefault returns null and the setter
            // ignores it, which leaves no company and no employees.
            AziendaCorrente = ListaAziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);
            // This call is needed because the earlier call from the year setter ran before a
            // company existed, so CaricaAccontiCedolini loaded nothing at that point.
            CaricaCedolinitipi();
        }

        #endregion



        #region METODI

        private void CaricaCedolinitipi()
        {
            // Skipped until both month and year are non-zero, as happens in the constructor before
            // the year is set.
            if (MeseCorrente.IsNullOrZero() || AnnoCorrente.IsNullOrZero()) return;
            ListaCedolinitipi = provider.CaricaCedolinitipi(MeseCorrente, AnnoCorrente);
            // First throws when the list is empty, so each month needs at least one payslip type.
            CedolinitipiFiltro = ListaCedolinitipi.First();
            CaricaAccontiCedolini();
            
        }


        /// <summary>
        /// Save is enabled exactly when the item's IsValid is true.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {

            return ItemCorrente.IsValid;
        }

        /// <summary>
        /// Delete is enabled only when ItemCorrente.Id is non-zero.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) return true;
            else return false;
        }
        private bool ControlloCommand()
        {
            if (ItemCorrente.Id == 0) return false;
            else return true;

        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

       

        public void Aggiungi()
        {
            ItemCorrente = new Acconticedolini();
            NuovoItem = true;
            // A new advance defaults to today's date and to the payslip type currently chosen as
            // the filter.
            ItemCorrente.DataEmissione = DateTime.Today;
            ItemCorrente.IdCedoliniTipi = CedolinitipiFiltro.Id;
            VediPageGestione();
        }

        public void Modifica(Acconticedolini item)
        {

            // The list row itself becomes ItemCorrente, so edits change that object directly, and
            // the list is reloaded on exit.
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
        }

        public void EsciPageGestione()
        {
            // The reload comes before the pop, so the list already shows saved or deleted rows
            // when it reappears.
            CaricaAccontiCedolini();
            InfoPage.EsciPage(ListaUC);
            // Both commands come from VediPageGestione; the next opening creates new ones.
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();


        }

        public void VediPageGestione()
        {
            
            InfoPage.VediPage<UCAccontiCedoliniGestione>(ListaUC,this);
            // The commands are built after the control is pushed; their enable checks read
            // ItemCorrente, which Aggiungi and Modifica set beforehand.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
        }


        public void Aggiorna()
        {
            // IdRapportoLavoro 0 means no employee was chosen, so saving is refused with a
            // message.
            if (ItemCorrente.IdRapportoLavoro == 0)
            {
                MessageBox.Show("Impostare il dipendente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else
            {
                // When the provider reports failure, the edit control stays open.
                if (!provider.Aggiorna(ItemCorrente)) return;
                EsciPageGestione();
                // Printing runs after the return to the list and reads ItemCorrente, which
                // EsciPageGestione leaves unchanged.
                if (MessageBox.Show("Vuoi la stampa?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    ObservableCollection<Accontistampa> listastampa = new ObservableCollection<Accontistampa>();
                    Accontistampa item = new Accontistampa();
                    item.NomeDipendente = ItemCorrente.Anagrafica.RagionprineVane;
                    // The hire sequence number comes from the month's filtered employee list,
                    // found by matching the employee Id to the advance's IdRapportoLavoro.
                    item.ProgressivoAssunzione = ListaDipendenti.First(x => x.Id == ItemCorrente.IdRapportoLavoro).ProgressivoAssunzione;
                    item.NomeAzienda = AziendaCorrente.RagionprineVane;
                    item.Importo = ItemCorrente.Importo;
                    // Currency format with two decimals in the current culture; Replace then
                    // removes the ordinary spaces from the formatted amount.
                    item.ImportoCifre = ItemCorrente.Importo.ToString("C2").Replace(" ", "");
                    item.ImportoLettere = FunzioniNumeriche.CifreInLettere(ItemCorrente.Importo).ToUpper();
                    item.MeseRiferimento = ListaCedolinitipi.First(x => x.Id == ItemCorrente.IdCedoliniTipi).Descrizione;
                    item.DataEmissione = ItemCorrente.DataEmissione;

                    listastampa.Add(item);

                    // The preview gets the one-item list together with a new, empty
                    // UCAccontiCedoliniStampa control.
                    ElsatixXPS stampa = new ElsatixXPS(listastampa, new UCAccontiCedoliniStampa());
                    stampa.ShowDialog();
                }


            }
        }

        public void Cancella()
        {
            // No is the default answer, so confirming with Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // The flag is always false here when it is passed to the provider.
            bool controllocessato = false;
            if (!provider.Cancella(ItemCorrente, controllocessato)) return;
           
            EsciPageGestione();


        }

        internal void CaricaAccontiCedolini()
        {
            // Nothing loads without a company. CedolinitipiFiltro must already be set, which
            // CaricaCedolinitipi does before it calls this method.
            if (AziendaCorrente != null) ListaAccontiCedolini = provider.CaricaAccontiCedolini(AziendaCorrente.Id, CedolinitipiFiltro.Id, DipendenteFiltro);
            
        }

        void CaricaDipendenti()
        {

            // InfoGlobali.DateMese fills both values by reference with the bounds of the selected
            // month.
            DateTime iniziomese = default; DateTime finemese = default;
            if (AziendaCorrente == null || AziendaCorrente.Id == 0) return;
            ListaDipendentiCompleta = provider.CaricaDipendenti(AziendaCorrente.Id);
            InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, ref iniziomese, ref finemese);
            
            // Keeps employments overlapping the month: hired by bridator last day and not dismissed
            // before bridator first. A null dismissal date counts as still employed; for example, hired
            // on 10 March and dismissed on 5 April is listed for both March and April.
            ListaDipendenti = new ObservableCollection<Dipendenti>(ListaDipendentiCompleta.Where(x => x.Rapporto.DataAssunzione <= finemese && (x.Rapporto.DataLicenziamento ?? DateTime.MaxValue) >= iniziomese ));


            


        }

        internal void StampaElencoAcconti()
        {

            // An empty list produces no report.
            if (ListaAccontiCedolini.Count() == 0) return;


            List<ParametriReport> par = new List<ParametriReport>();
            ParametriReport p = new ParametriReport();
            p.Nome = "Intestazione1";
            // The two named parameters are the report's header lines: company code and name, then
            // the payslip type.
            p.Valore = "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane;
            par.Add(p);

            p = new ParametriReport();
            p.Nome = "Intestazione2";
            p.Valore ="Elenco acconti: " +CedolinitipiFiltro.Descrizione;
            par.Add(p);




            // The report definition ElencoAcconti.rdlc receives the current advance list and the
            // header parameters.
            ElsatixRepo visualizza = new ElsatixRepo("AccontiCedolini", ListaAccontiCedolini, "ElencoAcconti.rdlc", par);
            visualizza.ShowDialog();
        }

        #endregion

    }

}
