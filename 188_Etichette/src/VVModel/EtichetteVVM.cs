/*
 * Drives the label editor: it reads label headers (table ETICH) and their rows (ETICHDETT) through
 * TabellaParametri, holds the fixed choice lists the page offers, and carries the label and row
 * being edited. AggiungiEtichetta or ModificaEtichetta sets EtichettaCorrente and calls
 * VediPageGestione, which builds the six commands and shows the UCEtichetteGestione page through
 * ListaUC. Saving, deleting or duplicating a label ends in EsciPageGestione, which rereads both
 * tables, leaves the page and disposes the commands. Row commands save or delete one row, then
 * rebuild ListaRighiEtichetta from a fresh read. The four sw properties are switched with the row
 * being edited and raise change notices for the page.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Controlli.Command;
using Libreria.GestioneTabelle;
using Libreria;
using LibreriaModelStampe.Model;
using Etichette.DataAccess;
using Etichette.Model;
using System.Windows;
using System.Windows.Controls;
using Etichette;

namespace Etichette.VVModel
{
    public class EtichetteVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Never assigned in this class; it is passed as is to InfoPage.VediPage and
        /// InfoPage.EsciPage on every navigation.
        /// </summary>
        public Stack<UserControl> ListaUC;
		/// <summary>
		/// Not assigned here; NuovoRigo and ModificaRigo move focus to its cmbTipoRigo, so it must
		/// be set before either runs.
		/// </summary>
		public UCEtichetteGestione UCE { get; set; }
        private EtichetteProvider provider;
		/// <summary>
		/// The six commands are rebuilt by VediPageGestione each time the page opens and disposed
		/// by EsciPageGestione; their setters raise no PropertyChanged, so the page must be shown
		/// only after they are created.
		/// </summary>
		public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand DuplicaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand NuovoRigoCommand { get; private set; }
        public DelegateCommand AggiornaRigoCommand { get; private set; }
        public DelegateCommand CancellaRigoCommand { get; private set; }
		
		        #region Proprieta

        public event PropertyChangedEventHandler PropertyChanged;
        protected void OnPropertyChanged(String propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        private ModuliStampa etichettacorrente;
        /// <summary>
        /// ModificaEtichetta puts the list item itself here, not a copy, so edits on the page reach
        /// the object in ListaEtichette at once.
        /// </summary>
        public ModuliStampa EtichettaCorrente
        {
            get { return etichettacorrente; }
            set
            {
                etichettacorrente = value;
                OnPropertyChanged("EtichettaCorrente");
            }
        }

        private ModuliStampaDettaglio etichettarigo;
        public ModuliStampaDettaglio EtichettaRigo
        {
            get { return etichettarigo; }
            set
            {
                etichettarigo = value;
                OnPropertyChanged("EtichettaRigo");
            }
        }

        private ObservableCollection<ModuliStampa> listaetichette;
        /// <summary>
        /// Replaced as a whole by every LeggiTabelle call, not updated in place.
        /// </summary>
        public ObservableCollection<ModuliStampa> ListaEtichette
        {
            get { return listaetichette; }
            set
            {
                listaetichette = value;
                OnPropertyChanged("ListaEtichette");
            }
        }

        private ObservableCollection<ModuliStampaDettaglio> listarighi;
        /// <summary>
        /// Every row of every label, read from ETICHDETT; ListaRighiEtichetta is the slice for the
        /// current label.
        /// </summary>
        public ObservableCollection<ModuliStampaDettaglio> ListaRighi
        {
            get { return listarighi; }
            set
            {
                listarighi = value;
                OnPropertyChanged("ListaRighi");
            }
        }

        private ObservableCollection<ModuliStampaDettaglio> listarighietichetta;
        /// <summary>
        /// Rows of EtichettaCorrente only, filtered from ListaRighi by IdModulo; rebuilt by
        /// ModificaEtichetta and CaricaLista, and searched by AbilitaAggiornaRigoCommand for
        /// repeated segnalibri.
        /// </summary>
        public ObservableCollection<ModuliStampaDettaglio> ListaRighiEtichetta
        {
            get { return listarighietichetta; }
            set
            {
                listarighietichetta = value;
                OnPropertyChanged("ListaRighiEtichetta");
            }
        }

        private bool swdettaglio;
        /// <summary>
        /// The four sw flags go false together when a label opens or a row is saved, and true
        /// together in NuovoRigo; ImpostaTipoRigo then sets swTestoFisso, swFont and swDescrizione
        /// from the chosen segnalibro.
        /// </summary>
        public bool swDettaglio
        {
            get { return swdettaglio; }
            set
            {
                swdettaglio = value;
                OnPropertyChanged("swDettaglio");
            }
        }

        private bool swdescrizione;
        public bool swDescrizione
        {
            get { return swdescrizione; }
            set
            {
                swdescrizione = value;
                OnPropertyChanged("swDescrizione");
            }
        }

        private bool swtestofisso;
        public bool swTestoFisso
        {
            get { return swtestofisso; }
            set
            {
                swtestofisso = value;
                OnPropertyChanged("swTestoFisso");
            }
        }

        private bool swfont;
        public bool swFont
        {
            get { return swfont; }
            set
            {
                swfont = value;
                OnPropertyChanged("swFont");
            }
        }

        /// <summary>
        /// The fixed choice lists are filled once in the constructor and not replaced in this
        /// class, so their setters raise no change notice.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoInterfaccia { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoEtichetta { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCom { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaBaud { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaParity { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaDataBits { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaStopBit { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaHandshake { get; set; }

        // ImpostaListaTipo replaces this list when the label type changes, so the field combo is
        // told of it.
        private ObservableCollection<Segnalibri> listasegnalibritipo;
        public ObservableCollection<Segnalibri> ListaSegnalibriTipo
        {
            get { return listasegnalibritipo; }
            set
            {
                listasegnalibritipo = value;
                OnPropertyChanged("ListaSegnalibriTipo");
            }
        }
        /// <summary>
        /// Read once in the constructor and used by LeggiTabelle to find each row's description, so
        /// it must stay loaded while rows are read.
        /// </summary>
        public ObservableCollection<Segnalibri> ListaSegnalibri { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaFont { get; set; }
		        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaAllineamento { get; set; }

        /// <summary>
        /// Order matters here: ListaSegnalibri must be filled before LeggiTabelle runs, because
        /// LeggiTabelle looks every row's description up in it.
        /// </summary>
        public EtichetteVVM(EtichetteProvider provider)
        {
            this.provider = provider;
            this.ListaSegnalibri = provider.LeggiSegnalibri();

            this.ListaFont = provider.LetturaFont();

            ListaTipoInterfaccia = new ObservableCollection<Tabelle>();
            ListaTipoInterfaccia.Add(new Tabelle { Codice = "GE", Descrizione = "Generica" });
            ListaTipoInterfaccia.Add(new Tabelle { Codice = "ZE", Descrizione = "ZEBRA" });
            ListaTipoInterfaccia.Add(new Tabelle { Codice = "TO", Descrizione = "TOSHIBA" });

            ListaTipoEtichetta = new ObservableCollection<Tabelle>();
            ListaTipoEtichetta.Add(new Tabelle { Codice = "AN", Descrizione = "Anagrafica" });
            ListaTipoEtichetta.Add(new Tabelle { Codice = "AA", Descrizione = "Articoli" });
            ListaTipoEtichetta.Add(new Tabelle { Codice = "DM", Descrizione = "Documenti magazzino" });

            ListaCom = new ObservableCollection<Tabelle>();
            // Each serial setting list starts with a "Nessuna" entry whose Codice is null, so a
            // label can leave that setting empty; ports then run Com1 to Com30, as the loop stops
            // before 31.
            ListaCom.Add(new Tabelle { Codice = null, Descrizione = "Nessuna" });
            for (int i = 1; i < 31; i++)
            {
                ListaCom.Add(new Tabelle { Codice = i.ToString(), Descrizione = "Com" + i.ToString() });
            }

            ListaBaud = new ObservableCollection<Tabelle>();
            ListaBaud.Add(new Tabelle { Codice = null, Descrizione = "Nessuna" });
            ListaBaud.Add(new Tabelle { Codice = "75", Descrizione = "75" });
            ListaBaud.Add(new Tabelle { Codice = "110", Descrizione = "110" });
            ListaBaud.Add(new Tabelle { Codice = "134", Descrizione = "134" });
            ListaBaud.Add(new Tabelle { Codice = "150", Descrizione = "150" });
            ListaBaud.Add(new Tabelle { Codice = "300", Descrizione = "300" });
            ListaBaud.Add(new Tabelle { Codice = "600", Descrizione = "600" });
            ListaBaud.Add(new Tabelle { Codice = "1200", Descrizione = "1200" });
            ListaBaud.Add(new Tabelle { Codice = "1800", Descrizione = "1800" });
            ListaBaud.Add(new Tabelle { Codice = "2400", Descrizione = "2400" });
            ListaBaud.Add(new Tabelle { Codice = "4800", Descrizione = "4800" });
            ListaBaud.Add(new Tabelle { Codice = "7200", Descrizione = "7200" });
            ListaBaud.Add(new Tabelle { Codice = "9600", Descrizione = "9600" });
            ListaBaud.Add(new Tabelle { Codice = "14400", Descrizione = "14400" });
            ListaBaud.Add(new Tabelle { Codice = "19200", Descrizione = "19200" });
            ListaBaud.Add(new Tabelle { Codice = "38400", Descrizione = "38400" });
            ListaBaud.Add(new Tabelle { Codice = "57600", Descrizione = "57600" });
            ListaBaud.Add(new Tabelle { Codice = "115200", Descrizione = "115200" });
            ListaBaud.Add(new Tabelle { Codice = "128000", Descrizione = "128000" });

            ListaParity = new ObservableCollection<Tabelle>();
            ListaParity.Add(new Tabelle { Codice = null, Descrizione = "Nessuna" });
            ListaParity.Add(new Tabelle { Codice = "0", Descrizione = "None" });
            ListaParity.Add(new Tabelle { Codice = "1", Descrizione = "Odd" });
            ListaParity.Add(new Tabelle { Codice = "2", Descrizione = "Even" });
            ListaParity.Add(new Tabelle { Codice = "3", Descrizione = "Mark" });
            ListaParity.Add(new Tabelle { Codice = "4", Descrizione = "Space" });

            ListaDataBits = new ObservableCollection<Tabelle>();
            ListaDataBits.Add(new Tabelle { Codice = null, Descrizione = "Nessuna" });
            ListaDataBits.Add(new Tabelle { Codice = "4", Descrizione = "4" });
            ListaDataBits.Add(new Tabelle { Codice = "5", Descrizione = "5" });
            ListaDataBits.Add(new Tabelle { Codice = "6", Descrizione = "6" });
            ListaDataBits.Add(new Tabelle { Codice = "7", Descrizione = "7" });
            ListaDataBits.Add(new Tabelle { Codice = "8", Descrizione = "8" });

            ListaStopBit = new ObservableCollection<Tabelle>();
            ListaStopBit.Add(new Tabelle { Codice = null, Descrizione = "Nessuna" });
            ListaStopBit.Add(new Tabelle { Codice = "0", Descrizione = "None" });
            ListaStopBit.Add(new Tabelle { Codice = "1", Descrizione = "1" });
            ListaStopBit.Add(new Tabelle { Codice = "2", Descrizione = "2" });

            ListaHandshake = new ObservableCollection<Tabelle>();
            ListaHandshake.Add(new Tabelle { Codice = null, Descrizione = "Nessuna" });
            ListaHandshake.Add(new Tabelle { Codice = "0", Descrizione = "None" });
            ListaHandshake.Add(new Tabelle { Codice = "1", Descrizione = "XonXoff" });

            ListaAllineamento = new ObservableCollection<Tabelle>();
            ListaAllineamento.Add(new Tabelle { Codice = "L", Descrizione = "Sinistra" });
            ListaAllineamento.Add(new Tabelle { Codice = "R", Descrizione = "Destra" });
            ListaAllineamento.Add(new Tabelle { Codice = "C", Descrizione = "Centro" });

            LeggiTabelle();
        }

        #region routine

		/// <summary>
		/// Rereads both tables in full, then fills each row's DescrizioneSegnalibro by matching its
		/// IdSegnalibro in ListaSegnalibri.
		/// </summary>
		private void LeggiTabelle()
        {
            // ETICH holds label headers and ETICHDETT their rows, each row naming its label
            // through IdModulo.
            ListaEtichette = TabellaParametri.LetturaTabella<ModuliStampa>("ETICH",new ModuliStampa());
            ListaRighi = TabellaParametri.LetturaTabella<ModuliStampaDettaglio>("ETICHDETT",new ModuliStampaDettaglio());
			foreach(ModuliStampaDettaglio item in ListaRighi)
            {
                // First throws if a row's IdSegnalibro is not among the loaded segnalibri, for
                // example one whose Modulo is not "E" or whose table is outside the three the
                // provider keeps.
                item.DescrizioneSegnalibro = this.ListaSegnalibri.First(x => x.Id == item.IdSegnalibro).Descrizione;
            }
        }

        #region abilita commands

        private bool AbilitaAggiornaCommand()
        {
            // Saving needs a description and non-zero rows, columns, height and width.
            // AggiungiEtichetta sets rows and columns to 1, so a new label still needs bridator height
            // and width.
            if (EtichettaCorrente == null || string.IsNullOrEmpty(EtichettaCorrente.Descrizione) ||
                EtichettaCorrente.Righe == 0 || EtichettaCorrente.Colonne == 0 ||
                EtichettaCorrente.Altezza == 0 || EtichettaCorrente.Larghezza == 0) return false;
            return true;
        }

        /// <summary>
        /// Disabled only for a label whose Id is 0, meaning not yet stored; with no current label
        /// it returns true.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            if (EtichettaCorrente != null && EtichettaCorrente.Id == 0) return false;
            return true;
        }

        private bool AbilitaDuplicaCommand()
        {
            if (EtichettaCorrente != null && EtichettaCorrente.Id == 0) return false;
            return true;
        }

        /// <summary>
        /// NuovoRigo copies EtichettaCorrente.Id into IdModulo, so rows can be added only once the
        /// header has a non-zero Id.
        /// </summary>
        private bool AbilitaNuovoRigoCommand()
        {
            if (EtichettaCorrente != null && EtichettaCorrente.Id == 0) return false;
            return true;
        }

        /// <summary>
        /// A row can be saved when PosizioneX, PosizioneY and DimensioneFont are non-zero, a font
        /// is named unless the segnalibro Id is 342, and no other row of the label uses the same
        /// segnalibro, except Ids 356, 358, 367 and 376, which may repeat.
        /// </summary>
        private bool AbilitaAggiornaRigoCommand()
        {
            bool swAbilita = true;
            if (EtichettaRigo == null || EtichettaRigo.PosizioneX == 0 || EtichettaRigo.PosizioneY == 0) swAbilita = false;
            else
            {
                if ((EtichettaRigo.IdSegnalibro != 342 && string.IsNullOrEmpty(EtichettaRigo.Font)) || EtichettaRigo.DimensioneFont == 0) swAbilita = false;
                // Example: editing row Id 0 with IdSegnalibro 10 while row Id 5 of the same label
                // already has 10 disables saving; the x.Id != EtichettaRigo.Id test keeps a stored
                // row from clashing with itself.
                if (ListaRighiEtichetta.FirstOrDefault(x => x.IdSegnalibro == EtichettaRigo.IdSegnalibro && x.Id != EtichettaRigo.Id) != null
                    && EtichettaRigo.IdSegnalibro != 356
                    && EtichettaRigo.IdSegnalibro != 358
                    && EtichettaRigo.IdSegnalibro != 367
                    && EtichettaRigo.IdSegnalibro != 376) swAbilita = false;
            }
            return swAbilita;
        }

        private bool AbilitaCancellaRigoCommand()
        {
            if (EtichettaRigo == null || EtichettaRigo.Id == 0) return false;
            return true;
        }
        #endregion

        /// <summary>
        /// Starts a new label with interface GE, type AN and one row by one column;
        /// ListaRighiEtichetta is left as it was.
        /// </summary>
        public void AggiungiEtichetta()
        {
            EtichettaCorrente = new ModuliStampa();
            EtichettaCorrente.TipoInterfaccia = "GE";
            EtichettaCorrente.Righe = 1;
            EtichettaCorrente.Colonne = 1;
            EtichettaCorrente.TipoEtichetta = "AN";

            swDettaglio = false;
            swDescrizione = false;
            swTestoFisso = false;
            swFont = false;

            VediPageGestione();
        }

        internal void ModificaEtichetta(ModuliStampa item)
        {
            EtichettaCorrente = new ModuliStampa();
            // The item itself becomes EtichettaCorrente, so page edits change the entry in
            // ListaEtichette until EsciPageGestione rereads the table.
            EtichettaCorrente = item;
            // Only this label's rows, taken from the cached ListaRighi by IdModulo.
            ListaRighiEtichetta = new ObservableCollection<ModuliStampaDettaglio>(ListaRighi.Where(x => x.IdModulo == EtichettaCorrente.Id));
            swDettaglio = false;
            swTestoFisso = false;
            swFont = false;
            swDescrizione = false;
            VediPageGestione();
        }

        public void AggiornaEtichetta()
        {
            // Rejects a description already used by a different label, compared with exact string
            // equality; the Id test lets a label be saved again under its own name. Example:
            // saving label Id 3 as "Prezzi" is refused only if another label, such as Id 7, is
            // already named "Prezzi".
            if (ListaEtichette.Where(z => z.Descrizione == EtichettaCorrente.Descrizione && z.Id != EtichettaCorrente.Id).Count() > 0 )
            {
                MessageBox.Show("Attenzione! Etichetta già presente.",InfoGlobali.TitoloMessaggio);
                return;
            }
            // On a failed save the page stays open with the edits in place.
            if (!TabellaParametri.AggiornaTabella(EtichettaCorrente, "ETICH")) return;
            EsciPageGestione();
        }

        public void CancellaEtichetta()
        {
            // The dialog defaults to No; only Yes goes on to delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                return;
            }
            // Rows are deleted first, one by one, and their results are not checked; only a failed
            // header delete keeps the page open.
            foreach (ModuliStampaDettaglio r in ListaRighiEtichetta)
            {
                TabellaParametri.CancellaTabella(r.Id);
            }
            if (!TabellaParametri.CancellaTabella(EtichettaCorrente.Id)) return;
            EsciPageGestione();
        }

        public void DuplicaEtichetta()
        {
            if (MessageBox.Show("Confermi la duplicazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                return;
            }
            // The header and then each row are saved with Id set to 0; each row's IdModulo is read
            // from EtichettaCorrente after the header save, so rows follow whatever Id that save
            // leaves on the header. These objects are the cached list items, so the cached lists
            // hold the changes until EsciPageGestione rereads them.
            EtichettaCorrente.Id = 0;
            TabellaParametri.AggiornaTabella(EtichettaCorrente, "ETICH");

            foreach (ModuliStampaDettaglio r in ListaRighiEtichetta)
            {
                r.Id = 0;
                r.IdModulo = EtichettaCorrente.Id;
                TabellaParametri.AggiornaTabella(r, "ETICHDETT");
            }
            EsciPageGestione();
        }

        /// <summary>
        /// Maps the label type to a table name, AA to Articoli, AN to Anagrafica and DM to Movmag;
        /// any other code leaves ListaSegnalibriTipo unchanged, and EtichettaCorrente must not be
        /// null.
        /// </summary>
        public void ImpostaListaTipo()
        {
            if (ListaSegnalibri == null) return;
            if (EtichettaCorrente.TipoEtichetta == "AA") ListaSegnalibriTipo = new ObservableCollection<Segnalibri>(ListaSegnalibri.Where(x => x.NomeTabella == "Articoli"));
            if (EtichettaCorrente.TipoEtichetta == "AN") ListaSegnalibriTipo = new ObservableCollection<Segnalibri>(ListaSegnalibri.Where(x => x.NomeTabella == "Anagrafica"));
            if (EtichettaCorrente.TipoEtichetta == "DM") ListaSegnalibriTipo = new ObservableCollection<Segnalibri>(ListaSegnalibri.Where(x => x.NomeTabella == "Movmag"));

        }

        /// <summary>
        /// Starts a blank row for the current label with Arial, size 12, left alignment and empty
        /// fixed text, which already meet the font checks in AbilitaAggiornaRigoCommand; all four
        /// flags go on for the new row.
        /// </summary>
        public void NuovoRigo()
        {
            EtichettaRigo = new ModuliStampaDettaglio();
            EtichettaRigo.IdModulo = EtichettaCorrente.Id;
            EtichettaRigo.Font = "Arial";
            EtichettaRigo.DimensioneFont = 12;
            EtichettaRigo.Allineamento = "L";
            EtichettaRigo.TestoFisso = string.Empty;
            swDettaglio = true;
            swDescrizione = true;
            swTestoFisso = true;
            swFont = true;
            UCE.cmbTipoRigo.Focus();
        }

        /// <summary>
        /// After a successful save, rereads every table, rebuilds this label's rows and clears the
        /// editor for the next row; a failed save leaves the row and flags as they are.
        /// </summary>
        public void AggiornaRigo()
        {
            if (!TabellaParametri.AggiornaTabella(EtichettaRigo, "ETICHDETT")) return;
            CaricaLista();
            EtichettaRigo = new ModuliStampaDettaglio();
            swDettaglio = false;
            swTestoFisso = false;
            swFont = false;
            swDescrizione = false;
        }

        private void CaricaLista()
        {
            // LeggiTabelle replaces ListaRighi, so the filter must run after it for the saved or
            // deleted row to show.
            LeggiTabelle();
            ListaRighiEtichetta = new ObservableCollection<ModuliStampaDettaglio>(ListaRighi.Where(x => x.IdModulo == EtichettaCorrente.Id));
        }

        /// <summary>
        /// Edits the list item itself; only swDettaglio is turned on here, so the other three flags
        /// keep their current values.
        /// </summary>
        internal void ModificaRigo(ModuliStampaDettaglio item)
        {
            EtichettaRigo = new ModuliStampaDettaglio();
            EtichettaRigo = item;
            swDettaglio = true;
            UCE.cmbTipoRigo.Focus();
        }

        public void CancellaRigo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // A failed delete returns before the reload, leaving the list as it was.
            if (!TabellaParametri.CancellaTabella(EtichettaRigo.Id)) return;
            CaricaLista();
        }

        /// <summary>
        /// Ids 356, 367 and 376 turn swTestoFisso on, 342 turns swFont off, and 344, 346 and 377
        /// turn swDescrizione on; any other Id gives font on with text and description off.
        /// Example: Id 356 gives text on, font on, description off.
        /// </summary>
        public void ImpostaTipoRigo()
        {
            if (EtichettaRigo.IdSegnalibro == 356 || EtichettaRigo.IdSegnalibro == 367 || EtichettaRigo.IdSegnalibro == 376) swTestoFisso = true;
            else swTestoFisso = false;
            if (EtichettaRigo.IdSegnalibro == 342) swFont = false;
            else swFont = true;
            if (EtichettaRigo.IdSegnalibro == 344 || EtichettaRigo.IdSegnalibro == 346 || EtichettaRigo.IdSegnalibro == 377) swDescrizione = true;
            else swDescrizione = false;
        }

        #endregion
		
		        #region navigazione

        /// <summary>
        /// Replaces both lists with a fresh read so the list page shows what was stored, then
        /// leaves the page and disposes the commands; it must follow VediPageGestione, because the
        /// commands are null before that.
        /// </summary>
        public void EsciPageGestione()
        {
            LeggiTabelle();
            InfoPage.EsciPage(ListaUC);
            AggiornaCommand.Dispose();
            DuplicaCommand.Dispose();
            CancellaCommand.Dispose();
            NuovoRigoCommand.Dispose();
            AggiornaRigoCommand.Dispose();
            CancellaRigoCommand.Dispose();
        }
        /// <summary>
        /// Each CanExecute predicate reads EtichettaCorrente or EtichettaRigo at the moment it is
        /// called, so later changes to those properties are seen without rebuilding the commands.
        /// </summary>
        public void VediPageGestione()
        {
            AggiornaCommand = new DelegateCommand(o => AggiornaEtichetta(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => CancellaEtichetta(), o => AbilitaCancellaCommand());
            DuplicaCommand = new DelegateCommand(o => DuplicaEtichetta(), o => AbilitaDuplicaCommand());
            NuovoRigoCommand = new DelegateCommand(o => NuovoRigo(), o => AbilitaNuovoRigoCommand());
            AggiornaRigoCommand = new DelegateCommand(o => AggiornaRigo(), o => AbilitaAggiornaRigoCommand());
            CancellaRigoCommand = new DelegateCommand(o => CancellaRigo(), o => AbilitaCancellaRigoCommand());
            InfoPage.VediPage<UCEtichetteGestione>(ListaUC, this);
        }
        #endregion
    }
}
