/*
 * Holds the state of the condominium movements screen: the selected condominium, year, type and
 * filters, the loaded movement list, and the movement, detail row or payment being edited. The
 * constructor loads the lookup lists once. CaricaDati then queries movements for the current
 * filters, and AggiungiMovimento or ModificaMovimento sets MovimentoCorrente for editing.
 * AggiornaMovimento checks the required fields for each type before saving through the provider.
 * The detail and payment dialogs get this same instance as their DataContext. They work on
 * MovimentoDettaglioCorrente or MovimentoPagamentoCorrente and add or remove them in
 * MovimentoCorrente's lists, so the current-item properties must be set before a dialog opens.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using CondominiMovimenti.DataAccess;
using CondominiMovimenti.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using static Libreria.PartiteAperte;

namespace CondominiMovimenti.VVModel
{
    /// <summary>
    /// View model shared by the movements screen and bridator detail windows; the detail windows read
    /// and change MovimentoCorrente and the current detail or payment through it.
    /// </summary>
    public class CondominiMovimentiVVM : INotifyPropertyChanged
    {
        #region Proprietà
        public Stack<UserControl> ListaUC;
        private ObservableCollection<Aziende> listacondomini = null;
        public ObservableCollection<Aziende> ListaCondomini
        {
            get
            {
                return listacondomini;
            }
            set
            {
                listacondomini = value;

                OnPropertyChanged("ListaCondomini");
            }
        }
        private CondominiMovimentiProvider provider;
        /// <summary>
        /// Most methods below read CondominioCorrente.Id or Codice without a null check, so a
        /// condominium must be selected before they are called. CaricaDati is the one method that
        /// handles null.
        /// </summary>
        private Aziende condominiocorrente;
        public Aziende CondominioCorrente
        {
            get
            {
                return condominiocorrente;
            }
            set
            {
                condominiocorrente = value;
                OnPropertyChanged("CondominioCorrente");
            }
        }
        private int annocorrente;
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        /// <summary>
        /// A null value is passed on to the provider as is, both when loading movements and when a
        /// new movement is created.
        /// </summary>
        private string codiceriparto;
        public string CodiceRiparto
        {
            get
            {
                return codiceriparto;
            }
            set
            {
                codiceriparto = value;
                OnPropertyChanged("CodiceRiparto");
            }
        }
        private ObservableCollection<Tabelle> listacodiciriparto;
        public ObservableCollection<Tabelle> ListaCodiciRiparto
        {
            get
            {
                return listacodiciriparto;
            }
            set
            {
                listacodiciriparto = value;
                OnPropertyChanged("ListaCodiciRiparto");
            }
        }
        private ObservableCollection<Condominimovimenti> listamovimenti;
        public ObservableCollection<Condominimovimenti> ListaMovimenti
        {
            get
            {
                return listamovimenti;
            }
            set
            {
                listamovimenti = value;
                OnPropertyChanged("ListaMovimenti");
            }
        }
        private DateTime? datainizio;
        public DateTime? DataInizio
        {
            get
            {
                return datainizio;
            }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }
        private DateTime? datafine;
        public DateTime? DataFine
        {
            get
            {
                return datafine;
            }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        /// <summary>
        /// Starts as "MG". The values handled below are "MG", "MP", "PF" and "IB", and they choose
        /// the validation rules, the detail dialog and whether open items are updated on save.
        /// </summary>
        private string tipomovimento = "MG";
        public string TipoMovimento
        {
            get
            {
                return tipomovimento;
            }
            set
            {
                tipomovimento = value;
                OnPropertyChanged("TipoMovimento");
            }
        }
        private Condominimovimenti movimentocorrente;
        public Condominimovimenti MovimentoCorrente
        {
            get
            {
                return movimentocorrente;
            }
            set
            {
                movimentocorrente = value;
                OnPropertyChanged("MovimentoCorrente");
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
                OnPropertyChanged("ListaClifor");
            }
        }
        private ObservableCollection<Clifor> listacondominibollette;
        public ObservableCollection<Clifor> ListaCondominiBollette
        {
            get
            {
                return listacondominibollette;
            }
            set
            {
                listacondominibollette = value;
                OnPropertyChanged("ListaCondominiBollette");
            }
        }
        /// <summary>
        /// Only stored and notified in this class; no method shown reads it.
        /// </summary>
        private int? taxindexcorrente = null;
        public int? taxIndexCorrente
        {
            get
            {
                return taxindexcorrente;
            }
            set
            {
                taxindexcorrente = value;
                OnPropertyChanged("taxIndexCorrente");
            }
        }
        private Condominimovimentidettaglio movimentodettagliocorrente;
        public Condominimovimentidettaglio MovimentoDettaglioCorrente
        {
            get
            {
                return movimentodettagliocorrente;
            }
            set
            {
                movimentodettagliocorrente = value;
                OnPropertyChanged("MovimentoDettaglioCorrente");
            }
        }
        private Condominimovimentipagamenti movimentopagamentocorrente;
        public Condominimovimentipagamenti MovimentoPagamentoCorrente
        {
            get
            {
                return movimentopagamentocorrente;
            }
            set
            {
                movimentopagamentocorrente = value;
                OnPropertyChanged("MovimentoPagamentoCorrente");
            }
        }
        private ObservableCollection<Tipiincassi> listatipiincasso;
        public ObservableCollection<Tipiincassi> ListaTipiIncasso
        {
            get
            {
                return listatipiincasso;
            }
            set
            {
                listatipiincasso = value;
                OnPropertyChanged("ListaTipiIncasso");
            }
        }
        private ObservableCollection<Tipipagamenti> listatipipagamento;
        public ObservableCollection<Tipipagamenti> ListaTipiPagamento
        {
            get
            {
                return listatipipagamento;
            }
            set
            {
                listatipipagamento = value;
                OnPropertyChanged("ListaTipiPagamento");
            }
        }

        /// <summary>
        /// Open items for the current movement's clifor. AggiornaMovimento passes them to the
        /// provider for "PF" and "IB" movements.
        /// </summary>
        private ObservableCollection<Scadenze> listasospesi;
        public ObservableCollection<Scadenze> ListaSospesi
        {
            get
            {
                return listasospesi;
            }
            set
            {
                listasospesi = value;

                OnPropertyChanged("ListaSospesi");
            }
        }
        /// <summary>
        /// Starts as true. CaricaSospesi sets it from the open-item total, and AggiungiPagamento
        /// resets it to true.
        /// </summary>
        private bool cliformodificabile = true;
        public bool CliforModificabile
        {
            get
            {
                return cliformodificabile;
            }
            set
            {
                cliformodificabile = value;

                OnPropertyChanged("CliforModificabile");
            }
        }
        #endregion
        public event PropertyChangedEventHandler PropertyChanged;
        #region Costruttore
        /// <summary>
        /// Loads the condominiums first, so the selection below can be looked up in them. When the
        /// global company id is null or zero, nothing is selected. When no condominium has that id,
        /// FirstOrDefault leaves CondominioCorrente null.
        /// </summary>
        public CondominiMovimentiVVM(CondominiMovimentiProvider provider)
        {
            this.provider = provider;

            ListaCondomini = provider.CaricaCondomini();
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(Libreria.InfoGlobali.IdAziendaCorrente))
                CondominioCorrente = ListaCondomini.FirstOrDefault(y => y.Id == (int?)Libreria.InfoGlobali.IdAziendaCorrente);

            // The client lists and the collection and payment types are loaded once here and are
            // not reloaded when the condominium changes.
            AnnoCorrente = Libreria.InfoGlobali.AnnoCorrente;
            ListaClifor = provider.GetClifor();
            ListaCondominiBollette = provider.GetCliforBollette();
            ListaTipiIncasso = this.provider.CaricaTipiIncasso();
            ListaTipiPagamento = this.provider.CaricaTipiPagamento();
        }
        #endregion
        #region Metodi
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// Clears the selected distribution code before loading the codes for the current
        /// condominium and year, so a code from another condominium is not kept as a filter.
        /// </summary>
        internal void CaricaCodiciRiparto()
        {
            CodiceRiparto = null;
            ListaCodiciRiparto = provider.CaricaCodiciRiparto(CondominioCorrente.Id, AnnoCorrente);
        }
        /// <summary>
        /// With no condominium selected it shows an empty list instead of querying; otherwise the
        /// condominium's data is loaded before bridator movements.
        /// </summary>
        internal void CaricaDati()
        {
            if (CondominioCorrente == null)
                ListaMovimenti = new ObservableCollection<Condominimovimenti>();
            else
            {
                // Lets the provider work on the selected condominium object before the movement
                // query. This runs on every reload, not only when the selection changes.
                provider.CaricaCondominio(CondominioCorrente);
                // The filters are passed as they stand: null dates and a null distribution code go
                // to the provider unchanged.
                ListaMovimenti = provider.CaricaDati(TipoMovimento, CondominioCorrente.Id, CodiceRiparto, AnnoCorrente, DataInizio, DataFine);
            }
        }
        /// <summary>
        /// Creates a new unsaved movement filled in from the current filters. Its Id is left at its
        /// default, which CancellaMovimento treats as not saved.
        /// </summary>
        internal void AggiungiMovimento()
        {
            MovimentoCorrente = new Condominimovimenti();

            MovimentoCorrente.Tipo = TipoMovimento;
            MovimentoCorrente.Data = DateTime.Today.Date;
            // The condominium Id is narrowed to short to fit IdCondominio; an Id above 32767 would
            // not keep its value.
            MovimentoCorrente.IdCondominio = (short)CondominioCorrente.Id;
            MovimentoCorrente.Anno = AnnoCorrente;
            MovimentoCorrente.CodiceRiparto = CodiceRiparto;

            // Clears any open items from the previous movement, so they cannot be passed to the
            // provider when this new movement is saved.
            ListaSospesi = new ObservableCollection<Libreria.PartiteAperte.Scadenze>();

            // For "IB" and "PF" the reference starts as an empty string rather than null; for the
            // other types it is left unset.
            if (TipoMovimento == "IB" || TipoMovimento == "PF")
                MovimentoCorrente.Riferimento = string.Empty;
        }
        /// <summary>
        /// No copy is made, so edits made through MovimentoCorrente change this object, the one
        /// held in ListaMovimenti, directly.
        /// </summary>
        internal void ModificaMovimento(Condominimovimenti movimento)
        {
            MovimentoCorrente = movimento;
        }
        /// <summary>
        /// Each type has bridator own required fields; on failure a message is shown and nothing is
        /// saved. Types with no case here are saved unchecked.
        /// </summary>
        internal void AggiornaMovimento()
        {
            // For "MG" the movement needs a clifor, date, reference, non-zero amount and at least
            // one detail row. "MP" needs the same except the reference. When swPagato is set, both
            // also need a collection type.
            switch (TipoMovimento)
            {
                case "MG":
                    if (MovimentoCorrente.IdClifor == 0 ||
                            FunzioniNumeriche.IsNullOrZero(MovimentoCorrente.Data) ||
                            string.IsNullOrEmpty(MovimentoCorrente.Riferimento) ||
                            FunzioniNumeriche.IsNullOrZero(MovimentoCorrente.Importo) ||
                            MovimentoCorrente.ListaDettaglio.Count() == 0)
                    {
                        MessageBox.Show("Dati incompleti!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    if (MovimentoCorrente.swPagato && FunzioniNumeriche.IsNullOrZero(MovimentoCorrente.IdTipoIncasso))
                    {
                        MessageBox.Show("Indicare il tipo di pagamento!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    break;
                case "MP":
                    if (MovimentoCorrente.IdClifor == 0 ||
                            FunzioniNumeriche.IsNullOrZero(MovimentoCorrente.Data) ||
                            FunzioniNumeriche.IsNullOrZero(MovimentoCorrente.Importo) ||
                            MovimentoCorrente.ListaDettaglio.Count() == 0)
                    {
                        MessageBox.Show("Dati incompleti!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    if (MovimentoCorrente.swPagato && FunzioniNumeriche.IsNullOrZero(MovimentoCorrente.IdTipoIncasso))
                    {
                        MessageBox.Show("Indicare il tipo di pagamento!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    break;
                // For "PF" the payments must add up to exactly the movement amount: 100 with
                // payments 60 and 40 passes, while 60 and 30 fails.
                case "PF":
                    if (MovimentoCorrente.IdClifor == 0 ||
                            FunzioniNumeriche.IsNullOrZero(MovimentoCorrente.Data) ||
                            FunzioniNumeriche.IsNullOrZero(MovimentoCorrente.Importo) ||
                            MovimentoCorrente.ListaPagamenti.Sum(s => s.Importo) != MovimentoCorrente.Importo)
                    {
                        MessageBox.Show("Dati incompleti!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    break;
            }

            // Reached only when the checks for the current type have passed, or when the type has
            // no checks here, as with "IB".
            provider.AggiornaMovimento(MovimentoCorrente);

            // Only "PF" and "IB" movements update the open items, and only after the movement
            // itself has been saved.
            switch (TipoMovimento)
            {
                case "PF":
                case "IB":
                    provider.AggiornaPartiteIncassi(MovimentoCorrente, ListaSospesi);

                    break;
            }
        }
        /// <summary>
        /// Deletes the current movement after confirmation, with its rows, settlements and open
        /// item, and reloads the list; a movement not yet saved has nothing to delete.
        /// </summary>
        internal void CancellaMovimento()
        {
            if (MovimentoCorrente == null || MovimentoCorrente.Id == 0)
                return;

            // No is the default button, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaMovimento(MovimentoCorrente);
            // Cleared before the reload, so nothing keeps pointing at the deleted movement.
            MovimentoCorrente = null;
            CaricaDati();
        }
        #region Dettaglio dei movimenti
        internal void AggiungiMovimentoDettaglio()
        {
            // The new row starts with the amount still unallocated: with a movement of 150 and
            // existing rows of 100, it starts at 50. If the rows already exceed the amount, it
            // starts negative.
            MovimentoDettaglioCorrente = new Condominimovimentidettaglio();
            MovimentoDettaglioCorrente.Importo = MovimentoCorrente.Importo - MovimentoCorrente.ListaDettaglio.Sum(s => s.Importo);

            // The row is not yet in ListaDettaglio; the dialog's Aggiorna button adds it, so
            // closing the dialog in any other way discards it.
            ModificaMovimentoDettaglio();
        }
        /// <summary>
        /// Opens a modal dialog on MovimentoDettaglioCorrente, which must already be set. Types
        /// other than "MG" and "MP" open nothing.
        /// </summary>
        internal void ModificaMovimentoDettaglio()
        {
            switch (TipoMovimento)
            {
                case "MG":
                    WPFDettaglioMG dettagliomg = new WPFDettaglioMG(this);
                    dettagliomg.ShowDialog();

                    break;
                case "MP":
                    WPFDettaglioMP dettagliomp = new WPFDettaglioMP(this);
                    dettagliomp.ShowDialog();

                    break;
            }
        }
        #endregion
        #region Dettaglio dei pagamenti
        /// <summary>
        /// Payments are handled as detail rows are: the new payment starts with the remaining
        /// amount, and WPFDettaglioPagamento adds it to ListaPagamenti only when Aggiorna is
        /// pressed.
        /// </summary>
        internal void AggiungiPagamento()
        {
            CliforModificabile = true;
            MovimentoPagamentoCorrente = new Condominimovimentipagamenti();
            MovimentoPagamentoCorrente.Importo = MovimentoCorrente.Importo - MovimentoCorrente.ListaPagamenti.Sum(s => s.Importo);

            ModificaPagamento();
        }
        internal void ModificaPagamento()
        {
            WPFDettaglioPagamento dettaglio = new WPFDettaglioPagamento(this);
            dettaglio.ShowDialog();
        }
        #endregion
        #region Gestione sospesi
        /// <summary>
        /// Requires a selected condominium and a movement whose IdClifor has a value, since .Value
        /// throws on null. When no activity matches the condominium code, ListaSospesi is left
        /// unchanged.
        /// </summary>
        internal void CaricaSospesi()
        {
            var attivita = RicercaAttivitaProvider.GetAttivita(CondominioCorrente.Codice);
            var idAttivita = 0;

            if (attivita.Count() == 0)
                return;

            // When more than one activity matches, only the first is used.
            idAttivita = attivita.First().Id;

            ListaSospesi = provider.CaricaSospesi(idAttivita, MovimentoCorrente.IdClifor.Value, MovimentoCorrente.Id);

            // CliforModificabile becomes false while the loaded items have a non-zero total. Items
            // of 50 and -50 sum to zero and leave it true.
            if (ListaSospesi.Sum(s => s.Importo) != 0)
                CliforModificabile = false;
            else
                CliforModificabile = true;
        }
        #endregion
        #endregion

    }
}
