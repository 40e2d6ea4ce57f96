/*
 * View-model shared by the list screen and the management screen. It holds the table types, the
 * current type, the entry list, the entry being edited and the grouping being edited. Aggiungi or
 * Modifica sets ItemCorrente and NuovoItem, and VediPageGestione then loads the related lists,
 * creates the five commands and shows the management screen on ListaUC. A successful save or
 * delete calls EsciPageGestione, which reloads the list, leaves the screen and disposes those
 * commands. Grouping edits follow their own cycle: AggiungiRaggr, AggiornaRaggr or CancellaRaggr,
 * then DopoRaggr reloads. ListaUC must be assigned before any navigation.
 */
using Controlli.Command;
using Libreria;
using TaglieColoriTb.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace TaglieColoriTb.VVModel
{
    public class TaglieColoriTbVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Screen stack passed to InfoPage.VediPage and EsciPage. The host page creates it and
        /// pushes the list screen first.
        /// </summary>
        public Stack<UserControl> ListaUC;

        #region " Campi Models"

        private TaglieColoriTb.Model.TaglieColoriTb itemcorrente;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipitagliecoloritb { get; set; }
        /// <summary>
        /// Plain auto-property with no change notification. Assigning it does not reload anything;
        /// GetTaglieColoriTb does that. Codes "T", "C", "V", "RT" and "RC" are tested across both
        /// screens.
        /// </summary>
        public Libreria.GestioneTabelle.Tabelle TipitagliecoloritbCorrente { get; set; }
        /// <summary>
        /// These five commands are null until the first VediPageGestione, which creates them anew
        /// on each visit. EsciPageGestione disposes them.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand NuovoCommandRaggr { get; private set; } // RAGGRUPPAMENTI
        public DelegateCommand AggiornaCommandRaggr { get; private set; } // RAGGRUPPAMENTI
        public DelegateCommand CancellaCommandRaggr { get; private set; } // RAGGRUPPAMENTI
        public event PropertyChangedEventHandler PropertyChanged;
        public TaglieColoriTb.Model.TaglieColoriTb ItemCorrente
        {
            // modello scelto nel listview
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        private ObservableCollection<TaglieColoriTb.Model.TaglieColoriTb> listaTaglieColoriTb;
        public ObservableCollection<TaglieColoriTb.Model.TaglieColoriTb> ListaTaglieColoriTb
        {
            get
            {
                return listaTaglieColoriTb;
            }
            set
            {
                listaTaglieColoriTb = value;
                OnPropertyChanged("ListaTaglieColoriTb");
            }
        }

        /// <summary>
        /// Filled only when the current type is "RT"; it feeds the variant combo on the management
        /// screen.
        /// </summary>
        private ObservableCollection<TaglieColoriTb.Model.TaglieColoriTb> listaVarianti;
        public ObservableCollection<TaglieColoriTb.Model.TaglieColoriTb> ListaVarianti
        {
            get
            {
                return listaVarianti;
            }
            set
            {
                listaVarianti = value;
                OnPropertyChanged("ListaVarianti");
            }
        }

        private ObservableCollection<TaglieColoriTb.Model.TaglieColoriTb> listaTaglieColoriRaggr;//lista delle taglie per raggruppamento 
        public ObservableCollection<TaglieColoriTb.Model.TaglieColoriTb> ListaTaglieColoriRaggr
        {
            get
            {
                return listaTaglieColoriRaggr;
            }
            set
            {
                listaTaglieColoriRaggr = value;
                OnPropertyChanged("ListaTaglieColoriRaggr");
            }
        }

        private ObservableCollection<TaglieColoriTb.Model.TaglieColoriRaggruppamenti> listaTaglieColoriRaggruppamenti;//lista dei raggruppamenti
        public ObservableCollection<TaglieColoriTb.Model.TaglieColoriRaggruppamenti> ListaTaglieColoriRaggruppamenti 
        {
            get
            {
                return listaTaglieColoriRaggruppamenti;
            }
            set
            {
                listaTaglieColoriRaggruppamenti = value;
                OnPropertyChanged("ListaTaglieColoriRaggruppamenti");
            }
        }

        TaglieColoriTb.Model.TaglieColoriRaggruppamenti raggrcorrente = null;
        public TaglieColoriTb.Model.TaglieColoriRaggruppamenti RaggrCorrente
        {
            get { return raggrcorrente; }
            set
            {
                raggrcorrente = value;
                OnPropertyChanged("RaggrCorrente");
            }
        }

        /// <summary>
        /// Set by AggiungiRaggr and by selecting a grouping, and cleared by DopoRaggr.
        /// </summary>
        private bool raggrCorrenteModificabile;

        public bool RaggrCorrenteModificabile
        {
            get { return raggrCorrenteModificabile; }
            set
            {
                raggrCorrenteModificabile = value;
                OnPropertyChanged("RaggrCorrenteModificabile");
            }
        }
        #endregion


        /// <summary>
        /// Filled once in the constructor from the warehouse settings. It sets the prefix digits
        /// for sizes on the management screen.
        /// </summary>
        private int cifretaglia;

        public int CifreTaglia
        {
            get { return cifretaglia; }
            set
            {
                cifretaglia = value;
                OnPropertyChanged("CifreTaglia");
            }
        }

        private int cifrevariante;

        public int CifreVariante
        {
            get { return cifrevariante; }
            set
            {
                cifrevariante = value;
                OnPropertyChanged("CifreVariante");
            }
        }

        private int cifrecolore;

        public int CifreColore
        {
            get { return cifrecolore; }
            set
            {
                cifrecolore = value;
                OnPropertyChanged("CifreColore");
            }
        }


        #region " Campi Provider"
        TaglieColoriTb.DataAccess.TaglieColoriTbProvider provider;
        /// <summary>
        /// Set true by Aggiungi and false by Modifica, then passed to provider.Aggiorna together
        /// with ItemCorrente.
        /// </summary>
        public bool NuovoItem = false;
        #endregion

        #region " Controlli "
        public TaglieColoriTbVVM(TaglieColoriTb.DataAccess.TaglieColoriTbProvider provider)
        {
            this.provider = provider;
            ListaTipitagliecoloritb = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(28, Libreria.GestioneTabelle.OrdineTabelle.Codice);
            if (ListaTipitagliecoloritb.Count() == 0)
                MessageBox.Show("Tabella vuota");

            // The first type in code order becomes current, and the list below is loaded for it.
            TipitagliecoloritbCorrente = ListaTipitagliecoloritb[0];

            // numero cifre barcodeEAN13
            LibreriaMagazzino.Model.Dgmagazzino r = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
            ListaTaglieColoriTb = this.provider.GetTaglieColoriTb(TipitagliecoloritbCorrente);
            CifreTaglia = (int)r.BarCodeEAN13Taglia;
            CifreVariante = (int)r.BarCodeEAN13Variante;
            CifreColore = (int)r.BarCodeEAN13Colore;
        }
        #endregion

        #region " Comandi generali "
        /// <summary>
        /// Builds a new entry of the current type. Only "T", "C" and "V" get a prefix, taken from
        /// the numbering named for that type. RT and RC entries get none.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new TaglieColoriTb.Model.TaglieColoriTb();
            NuovoItem = true;
            ItemCorrente.Tipo = TipitagliecoloritbCorrente.Codice;
            string tcventasso = null;
            switch(TipitagliecoloritbCorrente.Codice)
            {
                case "T":
                    tcventasso = "TCTAGLIA";break;
                case "C":
                    tcventasso = "TCCOLORE";break;
                case "V":
                    tcventasso = "TCVARIANTE";break;
            }
            if (tcventasso != null)
                ItemCorrente.PrefissoBarCodeTaglieColori = (short?)(byte)Varie.GetNumerazione(tcventasso, 0, 0, 0, 0, "", true);
            VediPageGestione();
        }

        public void Modifica(TaglieColoriTb.Model.TaglieColoriTb item)
        {
            ItemCorrente = new TaglieColoriTb.Model.TaglieColoriTb();
            // ItemCorrente ends as the passed entry itself, so edits act on the object inside
            // ListaTaglieColoriTb until EsciPageGestione reloads that list.
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();

        }
        private bool AbilitaNuovoCommandRaggr()
        {
            return true;
        }
        /// <summary>
        /// Save is enabled only while the entry reports IsValid.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            return ItemCorrente.IsValid;
        }

        private bool AbilitaCancellaCommand()
        {
            if (this.ControlloCommand()) return true;
            else return false;
        }

        /// <summary>
        /// Delete is enabled only when ItemCorrente.Id is non-zero.
        /// </summary>
        private bool ControlloCommand()
        {
                if (ItemCorrente.Id == 0)
                    return false;
                else
                    return true;
        }

        /// <summary>
        /// If the provider reports failure, the screen stays open with the edits in place. Only
        /// success leaves it.
        /// </summary>
        public void Aggiorna()
        {
            if (!this.provider.Aggiorna(ItemCorrente, NuovoItem))
                return;
            EsciPageGestione();
        }

        public void Cancella()
        {
            // No is the default button, and answering No leaves everything unchanged.
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!this.provider.Cancella(this.ItemCorrente))
                return;
            EsciPageGestione();
        }
        #endregion

        #region " Comandi Raggruppamenti"

        /// <summary>
        /// A grouping can be saved only when it is linked to an entry. AggiungiRaggr copies
        /// ItemCorrente.Id, so for an entry whose Id is 0, IdTaglieColoriTb is 0 and this returns
        /// false.
        /// </summary>
        private bool AbilitaAggiornaCommandRaggr()
        {
            if (RaggrCorrente == null)
                return false;
            else
                if (RaggrCorrente.IdTaglieColoriTb == 0)
                return false;
            else
                return true;
        }

        private bool AbilitaCancellaCommandRaggr()
        {
            // The null test must come first, because ControlloCommandRaggr reads RaggrCorrente.Id
            // without checking.
            if (RaggrCorrente == null)
                return false;
            else
                return ControlloCommandRaggr();
        }

        private bool ControlloCommandRaggr()
        {
            if (RaggrCorrente.Id == 0)
                return false;
            else
                return true;
        }

        public void AggiungiRaggr()
        {
            RaggrCorrente = new TaglieColoriTb.Model.TaglieColoriRaggruppamenti();
            RaggrCorrente.IdTaglieColoriTb = ItemCorrente.Id;

            RaggrCorrenteModificabile = true;
        }

        public void AggiornaRaggr()
        {
            if (!this.provider.AggiornaRaggr(RaggrCorrente))
                return;
            DopoRaggr();
        }

        /// <summary>
        /// Reloads the groupings of ItemCorrente, then clears the selection and the edit flag, so a
        /// new edit needs a fresh selection or AggiungiRaggr.
        /// </summary>
        public void DopoRaggr()
        {
            GetRaggruppamenti();
            RaggrCorrenteModificabile = false;

            RaggrCorrente = null;

            OnPropertyChanged("ListaTaglieColoriRaggruppamenti");
        }

        public void CancellaRaggr()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!this.provider.CancellaRaggr(RaggrCorrente))
                return;
            DopoRaggr();
        }

        private void AggiornaStato()
        {
            OnPropertyChanged("ListaTaglieColoriTb");
        }
        #endregion

        #region " "
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion

        #region " Gestione pagine "
        /// <summary>
        /// Must follow VediPageGestione, which creates the five commands disposed here. The list is
        /// reloaded before leaving, so the list screen shows the saved state.
        /// </summary>
        public void EsciPageGestione()
        {
            this.ListaTaglieColoriTb = this.provider.GetTaglieColoriTb(TipitagliecoloritbCorrente);
            Libreria.InfoPage.EsciPage(ListaUC);
            CancellaCommand.Dispose();
            AggiornaCommand.Dispose();
            NuovoCommandRaggr.Dispose();
            AggiornaCommandRaggr.Dispose();
            CancellaCommandRaggr.Dispose();
            AggiornaStato();
        }

        /// <summary>
        /// The related lists are reset to empty first. "RT" then loads all "T" entries and all "V"
        /// entries, and "RC" loads all "C" entries. First throws if the types table lacks the code
        /// it looks for. The commands are rebuilt with their enable checks before the screen is
        /// pushed.
        /// </summary>
        public void VediPageGestione()
        {
            ListaTaglieColoriRaggr = new ObservableCollection<TaglieColoriTb.Model.TaglieColoriTb>();
            ListaVarianti = new ObservableCollection<TaglieColoriTb.Model.TaglieColoriTb>();
            if (TipitagliecoloritbCorrente.Codice == "RT")
            {
                ListaTaglieColoriRaggr = this.provider.GetTaglieColoriTb(ListaTipitagliecoloritb.First(x => x.Codice == "T"));
                ListaVarianti = this.provider.GetTaglieColoriTb(ListaTipitagliecoloritb.First(x => x.Codice == "V"));
            }
            if (TipitagliecoloritbCorrente.Codice == "RC")
                ListaTaglieColoriRaggr = this.provider.GetTaglieColoriTb(ListaTipitagliecoloritb.First(x => x.Codice == "C"));

            CancellaCommand = new DelegateCommand(o => Cancella(),
                    o => AbilitaCancellaCommand());
            AggiornaCommand = new DelegateCommand(o => Aggiorna(),
                o => AbilitaAggiornaCommand());
            NuovoCommandRaggr = new DelegateCommand(o => AggiungiRaggr(),
           o => AbilitaNuovoCommandRaggr());
            AggiornaCommandRaggr = new DelegateCommand(o => AggiornaRaggr(),
    o => AbilitaAggiornaCommandRaggr());
            CancellaCommandRaggr = new DelegateCommand(o => CancellaRaggr(),
                 o => AbilitaCancellaCommandRaggr());
            InfoPage.VediPage<UCTaglieColoriTbGestione>(ListaUC, this);
        }

        internal void GetTaglieColoriTb()
        {
            ListaTaglieColoriTb = provider.GetTaglieColoriTb(TipitagliecoloritbCorrente);
        }

        #endregion

        /// <summary>
        /// Loads the groupings of ItemCorrente, which must be set. A new entry is queried with bridator
        /// unsaved Id.
        /// </summary>
        internal void GetRaggruppamenti()
        {
            ListaTaglieColoriRaggruppamenti = this.provider.GetRaggruppamenti(ItemCorrente.Id);
        }
    }
}
