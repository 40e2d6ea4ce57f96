/*
 * Holds the state and commands behind the notes screens. Notes come from an AnnotazioniProvider
 * into ListaAnnotazioni and are filtered in that collection's default view by description, module
 * and type. AnnotazioniCorrente is the note that edit, delete, merge and room-preparation actions
 * work on; the command guards check it is set before those commands run. Navigation goes through
 * InfoPage and the ListaUC stack, which the host page assigns after construction. Two value
 * converters at the end turn module ids and type codes into display text.
 */
using Annotazioni.Model;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Controls;
using Libreria;
using Controlli.Command;
using Annotazioni.DataAccess;
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;
using System.Globalization;
using Annotazioni;
using Moduli = Annotazioni.Model.Moduli;

namespace Annotazioni.VVModel
{
    /// <summary>
    /// View model shared by the notes page and all bridator user controls: filters, current note,
    /// merging and linen lines for room preparation.
    /// </summary>
    public class AnnotazioniVVM : ZENRELORModel
    {
        #region Commands
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand NuovoAnnotazioniCommand { get; private set; }
        public DelegateCommand AggiornaAnnotazioniCommand { get; private set; }
        public DelegateCommand CancellaAnnotazioniCommand { get; private set; }
        public DelegateCommand AccorpaAnnotazioniCommand { get; private set; }
        public DelegateCommand PreparazioneCameraAnnotazioniCommand { get; private set; }

        #endregion
        #region Private Properties
        private AnnotazioniProvider provider;
        /// <summary>
        /// Null means no description filter; any other value must occur inside the note's
        /// Descrizione.
        /// </summary>
        private string descrizAnnotazionifiltro = null;
        /// <summary>
        /// 0 means no module filter; any other value keeps only notes whose Modulo equals it.
        /// </summary>
        private byte idmodulofiltro;
        /// <summary>
        /// Null or empty means any type; otherwise the note's Tipo must match exactly.
        /// </summary>
        private string tipofiltro;
        private Annotazioni.Model.Annotazioni annotazionicorrente;
        private ObservableCollection<Annotazioni.Model.Annotazioni> listaannotazioni;
        private ObservableCollection<Moduli> lmoduli;
        private Visibility swhotel;
        private Tabelle tipobiancheriacorrente;
        /// <summary>
        /// Quantity typed for the next linen line. It is nullable so it can be cleared after a line
        /// is added.
        /// </summary>
        private int? tipobiancheriacorrentequantita;
        private Annotazioni.Model.Annotazionipreparazionecamere annotazionipreparazionecamerecorrente;
        private ObservableCollection<Annotazioni.Model.Annotazionipreparazionecamere> lannotazionipreparazionecamere;
        #endregion
        #region Public Properties
        /// <summary>
        /// Navigation stack handed to InfoPage. It stays null until the host page assigns it, so it
        /// must be set before any command shows or leaves a control.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Default view of the current ListaAnnotazioni. It is replaced on each CaricaAnnotazioni,
        /// because a new collection gets its own default view.
        /// </summary>
        public ICollectionView ListaAnnotazioniView;
        #endregion

        #region Costruttori
        /// <summary>
        /// Order matters: commands and the type list are built first, then modules and notes are
        /// loaded, and IdModuloFiltro is set last, so its setter finds ListaAnnotazioni loaded and
        /// attaches the filter.
        /// </summary>
        public AnnotazioniVVM(AnnotazioniProvider provider)
        {
            this.provider = provider;
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);
            NuovoAnnotazioniCommand = new DelegateCommand(o => NuovoAnnotazioni(), o => true);
            AggiornaAnnotazioniCommand = new DelegateCommand(o => AggiornaAnnotazioni(), o => CanAggiornaAnnotazioni());
            CancellaAnnotazioniCommand = new DelegateCommand(o => CancellaAnnotazioni(), o => CanCancellaAnnotazioni());
            AccorpaAnnotazioniCommand = new DelegateCommand(o => Accorpa(), o => CanAccorpaAnnotazioni());
            PreparazioneCameraAnnotazioniCommand = new DelegateCommand(o => PreparazioneCameraAnnotazioni(), o => CanPreparazioneCameraAnnotazioni());
            LTipo = new ObservableCollection<Tabelle>();
            // The first entry has a null Codice; as a TipoFiltro value, null means no type filter.
            LTipo.Add(new Tabelle { Codice = null, Descrizione = null });
            LTipo.Add(new Tabelle { Codice = "PE", Descrizione = "Prenotazione" });
            LTipo.Add(new Tabelle { Codice = "CO", Descrizione = "Conto" });
            LTipo.Add(new Tabelle { Codice = "RI", Descrizione = "Ristorante" });
            LTipo.Add(new Tabelle { Codice = "PA", Descrizione = "Punti addebito" });
            LTipo.Add(new Tabelle { Codice = "AC", Descrizione = "Attività prenotazione" });
            LModuli = this.provider.GetCaricaAnnotazioniModulo();
            //Carico da subito le annotazioni
            //Se si caricano successivamente e arriva gia una selezione nella combo, il Filtro 
            //viene fatto con dati vuoti
            CaricaAnnotazioni();
            this.IdModuloFiltro = (byte)InfoGlobali.ModuloUtente;
        }
        #endregion

        #region Metodi
        /// <summary>
        /// Replaces the note list and attaches the filter to bridator default view, which is the view
        /// that list bindings use.
        /// </summary>
        public void CaricaAnnotazioni()
        {
            //Lista Annotazioni
            ListaAnnotazioni = provider.GetCaricaAnnotazioni();
            // GetDefaultView returns the view that WPF list bindings use for this collection, so
            // the Filter set here is the one that hides rows on screen.
            ListaAnnotazioniView = CollectionViewSource.GetDefaultView(ListaAnnotazioni);
            ListaAnnotazioniView.Filter = ListaAnnotazioniFiltroDati;
        }

        /// <summary>
        /// Returns true to keep a note. Checks run in order: description substring, then module
        /// unless the filter is 0, then type unless it is null or empty. Example: with module
        /// filter 6 and type "CO", a note with Modulo 6 and Tipo "PE" passes the module check and
        /// is dropped by the type check.
        /// </summary>
        private bool ListaAnnotazioniFiltroDati(object item)
        {
            Annotazioni.Model.Annotazioni annotazioni = (Annotazioni.Model.Annotazioni)item;
            if (annotazioni == null && DescrizAnnotazioniFiltro == null) return false;
            // string.Contains is ordinal and case-sensitive, so "camera" does not match a
            // description holding "Camera".
            if (DescrizAnnotazioniFiltro != null && !annotazioni.Descrizione.Contains(DescrizAnnotazioniFiltro)) return false;
            if (this.IdModuloFiltro != 0 && annotazioni.Modulo != this.IdModuloFiltro) return false;
            if (!string.IsNullOrEmpty(this.TipoFiltro) && annotazioni.Tipo != this.TipoFiltro) return false;
            return true;
        }

        public void NuovoAnnotazioni()
        {
            AnnotazioniCorrente = new Annotazioni.Model.Annotazioni();
            // The new note starts in the user's module, which ctrTipomodulo then uses to set
            // swHotel for the edit view.
            AnnotazioniCorrente.Modulo = (byte)InfoGlobali.ModuloUtente; //ID del modulo
            this.VediPageAnnotazioniVisualizza();
        }

        public void VediPageAnnotazioniVisualizza()
        {
            InfoPage.VediPage<Annotazioni.UCAnnotazioni>(ListaUC, this);
            ctrTipomodulo();
        }

        /// <summary>
        /// Saving needs a current note with a non-empty description; text made only of spaces still
        /// passes.
        /// </summary>
        private bool CanAggiornaAnnotazioni()
        {
            if (AnnotazioniCorrente == null) return false;
            if (string.IsNullOrEmpty(AnnotazioniCorrente.Descrizione)) return false;
            return true;
        }
        public void AggiornaAnnotazioni()
        {
            // ListaAnnotazioni is not reloaded here; the list control reloads it in its Loaded
            // handler.
            provider.AggiornaAnnotazioni(AnnotazioniCorrente);
            Esci();
        }
        /// <summary>
        /// Delete and merge need a note that is already stored, marked by a non-zero Id.
        /// </summary>
        private bool CanCancellaAnnotazioni()
        {
            if (AnnotazioniCorrente == null) return false;
            if (AnnotazioniCorrente.Id == 0) return false;
            return true;
        }
        private bool CanAccorpaAnnotazioni()
        {
            if (AnnotazioniCorrente == null) return false;
            if (AnnotazioniCorrente.Id == 0) return false;
            return true;
        }
        private void CancellaAnnotazioni()
        {
            // The default button is No, so pressing Enter keeps the note.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaAnnotazioni(AnnotazioniCorrente);
            Esci();
        }
        /// <summary>
        /// Room-preparation lines are offered only for notes whose Tipo is "PC".
        /// </summary>
        private bool CanPreparazioneCameraAnnotazioni()
        {
            if (AnnotazioniCorrente == null) return false;
            if (AnnotazioniCorrente.Tipo != "PC") return false;
            return true;
        }
        /// <summary>
        /// Loads the linen types and the note's lines, then fills each line's description from bridator
        /// linen type before showing the view.
        /// </summary>
        private void PreparazioneCameraAnnotazioni()
        {
            this.LTipoBiancheria = provider.GetCaricaBiancheria();
            this.LAnnotazioniPreparazioneCamere = this.provider.GetCaricaAnnotazioniPreparazioneCamere((int)AnnotazioniCorrente.Id);
            foreach (Annotazioni.Model.Annotazionipreparazionecamere record in this.LAnnotazioniPreparazioneCamere)
            {
                // Each line's Descrizione is filled by matching its IdHousekeppingtabelle to the
                // Id of a linen type in LTipoBiancheria.
                record.Descrizione = this.LTipoBiancheria.FirstOrDefault(z => z.Id == record.IdHousekeppingtabelle).Descrizione;
            }
            // Both lists are assigned before the view is shown, so its bindings read them when it
            // is created.
            InfoPage.VediPage<UCAnnotazioniPreparazioneCameraVisualizza>(ListaUC, this);
        }
        /// <summary>
        /// Each linen type may appear only once per note: a duplicate shows a message and adds
        /// nothing. Otherwise the line is saved through the provider and then added to the bound
        /// list. Example: adding linen type Id 3 a second time to the same note leaves a single
        /// line for it.
        /// </summary>
        public void AggiungiAnnotazioniPreparazioneCamera()
        {
            if (LAnnotazioniPreparazioneCamere.FirstOrDefault(z => z.IdHousekeppingtabelle == this.TipoBiancheriaCorrente.Id) != null)
            {
                MessageBox.Show("Attenzione tipo già esistente.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            Annotazioni.Model.Annotazionipreparazionecamere bi = new Annotazioni.Model.Annotazionipreparazionecamere();
            bi.IdAnnotazioni = (int)this.AnnotazioniCorrente.Id;
            bi.IdHousekeppingtabelle = this.TipoBiancheriaCorrente.Id;
            bi.Descrizione = this.TipoBiancheriaCorrente.Descrizione;
            bi.Quantita = this.TipoBiancheriaCorrenteQuantita;
            provider.AggiungiAnnotazioniPreparazioneCamera(bi);
            LAnnotazioniPreparazioneCamere.Add(bi);
            // Inputs are reset only after a successful add; on a duplicate they keep what was
            // typed.
            this.TipoBiancheriaCorrente = new Tabelle();
            this.TipoBiancheriaCorrenteQuantita = null;
        }
        /// <summary>
        /// Does nothing when no line is selected. After confirmation, the line is deleted by Id
        /// through the provider and then removed from the bound list.
        /// </summary>
        public void CancellaAnnotazioniPreparazioneCamera()
        {
            if (this.AnnotazioniPreparazioneCamereCorrente == null)
                return;
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaAnnotazioniPreparazioneCamera((int)this.AnnotazioniPreparazioneCamereCorrente.Id);
            LAnnotazioniPreparazioneCamere.Remove(this.AnnotazioniPreparazioneCamereCorrente);
        }

        private void Chiudi()
        {
            // Closes the whole page by name, while Esci only steps back from the current control.
            InfoGlobali.ChiudiPagina("Annotazioni");
        }

        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Assigning Filter makes the view run the predicate again over every note, which is how
        /// each filter setter refreshes the list. Only this setter checks for a loaded list,
        /// because the constructor sets it; TipoFiltro and DescrizAnnotazioniFiltro need
        /// ListaAnnotazioniView to exist before they are set.
        /// </summary>
        public byte IdModuloFiltro
        {
            get { return idmodulofiltro; }
            set
            {
                idmodulofiltro = value;
                if (this.ListaAnnotazioni != null)
                    ListaAnnotazioniView.Filter = ListaAnnotazioniFiltroDati;
                OnPropertyChanged("IdModuloFiltro");
            }
        }
        public string TipoFiltro
        {
            get { return tipofiltro; }
            set
            {
                tipofiltro = value;
                ListaAnnotazioniView.Filter = ListaAnnotazioniFiltroDati;
                OnPropertyChanged("TipoFiltro");
            }
        }
        public string DescrizAnnotazioniFiltro
        {
            get { return descrizAnnotazionifiltro; }
            set
            {
                descrizAnnotazionifiltro = value;
                ListaAnnotazioniView.Filter = ListaAnnotazioniFiltroDati;
                OnPropertyChanged("DescrizAnnotazioniFiltro");
            }
        }
        public Annotazioni.Model.Annotazioni AnnotazioniCorrente
        {
            get { return annotazionicorrente; }
            set
            {
                annotazionicorrente = value;
                OnPropertyChanged("AnnotazioniCorrente");
            }
        }
        public ObservableCollection<Annotazioni.Model.Annotazioni> ListaAnnotazioni
        {
            get { return listaannotazioni; }
            set
            {
                listaannotazioni = value;
                OnPropertyChanged("ListaAnnotazioni");
            }
        }
        public ObservableCollection<Moduli> LModuli
        {
            get { return lmoduli; }
            set
            {
                lmoduli = value;
                OnPropertyChanged("LModuli");
            }
        }
        /// <summary>
        /// Module 6 makes swHotel Visible and any other module makes it Hidden; Hidden keeps the
        /// layout space of the bound elements, unlike Collapsed.
        /// </summary>
        internal void ctrTipomodulo()
        {
            if (AnnotazioniCorrente.Modulo == 6) swHotel = Visibility.Visible; else swHotel = Visibility.Hidden;
        }
        public Visibility swHotel
        {
            get { return swhotel; }
            set
            {
                swhotel = value;
                OnPropertyChanged("swHotel");
            }
        }
        #endregion
        #region Accorpa

        private ObservableCollection<AnnotazioniAccorpabili> listaannotazioniaccorpabili;
        public ObservableCollection<AnnotazioniAccorpabili> ListaAnnotazioniAccorpabili
        {
            get { return listaannotazioniaccorpabili; }
            set
            {
                listaannotazioniaccorpabili = value;
                OnPropertyChanged("ListaAnnotazioniAccorpabili");
            }
        }

        /// <summary>
        /// Offers the other notes with the same Tipo as the current one in a modal window where the
        /// user ticks them. If nothing is ticked, or the user cancels the confirmation, nothing
        /// happens. Otherwise each ticked note is passed to provider.Accorpa with its own Id and
        /// the current note's Id. Example: current note 5 with ticks on notes 7 and 9 gives
        /// Accorpa(7, 5) and then Accorpa(9, 5).
        /// </summary>
        public void Accorpa()
        {
            ListaAnnotazioniAccorpabili = new ObservableCollection<AnnotazioniAccorpabili>();
            // ListaAnnotazioni is the whole collection, not the filtered view, so candidates can
            // include notes the current filters hide.
            foreach (Annotazioni.Model.Annotazioni a in ListaAnnotazioni.Where(x => x.Id != AnnotazioniCorrente.Id && x.Tipo == AnnotazioniCorrente.Tipo))
            {
                ListaAnnotazioniAccorpabili.Add(new AnnotazioniAccorpabili(a));
            }
            WPFAnnotazioniAccorpa wPFAnnotazioniAccorpa = new WPFAnnotazioniAccorpa(this);
            wPFAnnotazioniAccorpa.ShowDialog();
            // ShowDialog blocks until the window closes; Annulla clears every tick, so it always
            // ends here.
            if (ListaAnnotazioniAccorpabili.Count(x => x.Selezionato) == 0) return;

            // The default button is OK, so Enter confirms the merge.
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel) return;
            // The wait cursor covers the provider calls and is set back to Arrow after the loop.
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            foreach (AnnotazioniAccorpabili aa in ListaAnnotazioniAccorpabili.Where(x => x.Selezionato))
                provider.Accorpa(aa.Id, (int)AnnotazioniCorrente.Id);
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
            MessageBox.Show("Operazione Completata");
        }

        #endregion
        #region Biancheria
        /// <summary>
        /// Fixed list of type codes and labels built in the constructor. It is a plain
        /// auto-property, so replacing it raises no change notification.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LTipo { get; set; }
        public Tabelle TipoBiancheriaCorrente
        {
            get { return tipobiancheriacorrente; }
            set
            {
                tipobiancheriacorrente = value;
                OnPropertyChanged("TipoBiancheriaCorrente");
            }
        }

        public int? TipoBiancheriaCorrenteQuantita
        {
            get { return tipobiancheriacorrentequantita; }
            set
            {
                tipobiancheriacorrentequantita = value;
                OnPropertyChanged("TipoBiancheriaCorrenteQuantita");
            }
        }

        /// <summary>
        /// Filled by PreparazioneCameraAnnotazioni before the preparation view is shown.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LTipoBiancheria { get; set; }
        #endregion
        #region Preparazione Camera
        /// <summary>
        /// Line selected in the preparation list; CancellaAnnotazioniPreparazioneCamera deletes
        /// this one.
        /// </summary>
        public Annotazioni.Model.Annotazionipreparazionecamere AnnotazioniPreparazioneCamereCorrente
        {
            get { return annotazionipreparazionecamerecorrente; }
            set
            {
                annotazionipreparazionecamerecorrente = value;
                OnPropertyChanged("AnnotazioniPreparazioneCamereCorrente");
            }
        }
        public ObservableCollection<Annotazioni.Model.Annotazionipreparazionecamere> LAnnotazioniPreparazioneCamere
        {
            get { return lannotazionipreparazionecamere; }
            set
            {
                lannotazionipreparazionecamere = value;
                OnPropertyChanged("LAnnotazioniPreparazioneCamere");
            }
        }
        #endregion
    }
    /// <summary>
    /// Turns a module Id into bridator description by reading the module through a new provider on each
    /// conversion; a null value gives null.
    /// </summary>
    public class ModuloConverter : IValueConverter
    {
        /// <summary>
        /// A new provider is created and the module read on every conversion, so each bound row
        /// costs one read. The value must be a boxed byte, since unboxing with (byte) fails for any
        /// other numeric type.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {   
            if (value==null)  return null ;
            Annotazioni.DataAccess.AnnotazioniProvider provider = new Annotazioni.DataAccess.AnnotazioniProvider();
            Libreria.Model.moduli Modu = new Libreria.Model.moduli();
            byte idModulo = (byte)value;
            Modu = provider.Leggimodulo(idModulo);
            return Modu.Descrizione;
        }

        /// <summary>
        /// One-way only: any value written back becomes null.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
                return null;
        }
    }
    /// <summary>
    /// Turns a type code into bridator label; null or any code not listed gives null.
    /// </summary>
    public class TipoConverter : IValueConverter
    {
        /// <summary>
        /// Matching is on value.ToString(), exact and case-sensitive. "CO" gives "Conto", while
        /// "co" or any code other than PE, CO, RI and PA gives null.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            string ret = null;
            if (value!=null)
            {
                switch (value.ToString())
                {
                    case "PE":
                        ret = "Prenotazioni";
                        break;
                    case "CO":
                        ret = "Conto";
                        break;
                    case "RI":
                        ret = "Ristorante";
                        break;
                    case "PA":
                        ret = "Punti addebito";
                        break;
                }
            }
            return ret;
        }
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }
}
