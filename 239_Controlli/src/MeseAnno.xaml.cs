/*
 * A WPF user control that pairs a month combo box with a year combo box and exposes the two
 * choices as int dependency properties, Mese and Anno, which bind two-way by default. The
 * constructor builds three lists: months 1–12 named in the current culture, extra entries 13–16
 * that appear only in the extended list, and the years 2004–2030. Tipo chooses which month list
 * cmbmese shows. swAccettaNullo adds or removes a value-0 "TUTTI" entry only in the list that Tipo
 * currently selects, so Tipo should be set first. When the user changes a combo selection, the
 * change is written into the property; when a property is set, coercion pushes the value into the
 * combo.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Threading;
using System.Windows;
using System.Windows.Controls;

namespace Controlli
{
    /// <summary>
    /// Logica di interazione per MeseAnno.xaml
    /// </summary>
    public partial class MeseAnno : UserControl
    {
        #region public properties
        public int Mese
        {
            get { return (int)GetValue(MeseProperty); }
            set { SetValue(MeseProperty, value); }
        }
        /// <summary>
        /// WPF runs CoerceMeseValue on every set, before OnMeseChanged, so each new value reaches
        /// cmbmese.SelectedValue first.
        /// </summary>
        public static readonly DependencyProperty MeseProperty = DependencyProperty.Register(nameof(Mese), typeof(int), typeof(MeseAnno),
            new FrameworkPropertyMetadata(0,FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, OnMeseChanged, CoerceMeseValue));

        /// <summary>
        /// Reads the combo's selection back into Mese. If the combo has no selection, Mese is set
        /// to 0. This nested set goes through coercion again.
        /// </summary>
        private static void OnMeseChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            MeseAnno qui = d as MeseAnno;
            if (qui.cmbmese.SelectedValue == null) qui.Mese = 0; else qui.Mese = (int)qui.cmbmese.SelectedValue;
        }

        /// <summary>
        /// The value passes through unchanged. This callback is used only to mirror the property
        /// into the combo's selection.
        /// </summary>
        private static object CoerceMeseValue(DependencyObject d, object value)
        {
            MeseAnno qui = d as MeseAnno;
            qui.cmbmese.SelectedValue = (int)value;
            return (int)value;
        }
        public int Anno
        {
            get { return (int)GetValue(AnnoProperty); }
            set { SetValue(AnnoProperty, value); }
        }
        public static readonly DependencyProperty AnnoProperty = DependencyProperty.Register(nameof(Anno), typeof(int), typeof(MeseAnno),
            new FrameworkPropertyMetadata(0, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, OnAnnoChanged, CoerceAnnoValue));

        /// <summary>
        /// Unlike Mese, a null year selection leaves Anno as it is and does not reset it to 0.
        /// </summary>
        private static void OnAnnoChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            MeseAnno qui = d as MeseAnno;
            if (qui.cmbanno.SelectedValue == null) return;
            qui.Anno =(int)qui.cmbanno.SelectedValue;
        }
        private static object CoerceAnnoValue(DependencyObject d, object value)
        {
            MeseAnno qui = d as MeseAnno;
            qui.cmbanno.SelectedValue =(int)value;
            return (int)value;
        }

        /// <summary>
        /// When turned on, inserts a single "TUTTI" item with value 0 at the top of the active
        /// month list, guarded against duplicates. When turned off, removes that item. A later
        /// change of Tipo does not move the item to the other list.
        /// </summary>
        public bool swAccettaNullo
        {
            get { return swaccettanullo; }
            set 
            { 
                swaccettanullo = value;
                ClasseMese item;
                if (value)
                {
                    switch (Tipo)
                    {
                        case TipoMeseAnno.Standard:
                            item = collezionestandard.FirstOrDefault(x => x.Mese == 0);
                            if (item == null) collezionestandard.Insert(0, new ClasseMese() { Mese = 0, Descrizione = "TUTTI" });
                            break;
                        case TipoMeseAnno.Estesa:
                            item = collezioneestesa.FirstOrDefault(x => x.Mese == 0);
                            if (item == null) collezioneestesa.Insert(0, new ClasseMese() { Mese = 0, Descrizione = "TUTTI" });
                            break;
                    }
                }
                else
                {
                    switch (Tipo)
                    {
                        case TipoMeseAnno.Standard:
                            item = collezionestandard.FirstOrDefault(x => x.Mese == 0);
                            if (item != null) collezionestandard.Remove(item);
                            break;
                        case TipoMeseAnno.Estesa:
                            item = collezioneestesa.FirstOrDefault(x => x.Mese == 0);
                            if (item != null) collezioneestesa.Remove(item);
                            break;
                    }
                }
            }
        }

        public TipoMeseAnno Tipo
        {
            get { return tipo; }
            set 
            {
                tipo = value;
                // Swapping ItemsSource replaces the displayed items. The binding paths are set
                // again each time so both lists show Descrizione and select by Mese.
                if (value == TipoMeseAnno.Standard) cmbmese.ItemsSource = collezionestandard;else cmbmese.ItemsSource = collezioneestesa;
                cmbmese.SelectedValuePath = "Mese";
                cmbmese.DisplayMemberPath = "Descrizione";
            }
        }

        /// <summary>
        /// Only Collapsed counts as not visible, so a label set to Hidden by other code still reads
        /// as true.
        /// </summary>
        public bool LabelMeseVisible
        {
            get
            {
                bool visibilita = false;
                if (lblMese.Visibility == Visibility.Collapsed) visibilita=false;else visibilita= true;
                return visibilita;
            }
            set
            {
                bool visibilita = value;
                if (visibilita==false) lblMese.Visibility =Visibility.Collapsed; else lblMese.Visibility = Visibility.Visible;
            }
        }
   public bool MeseVisible
        {
            get
            {
                bool visibilita = false;
                if (cmbmese.Visibility == Visibility.Collapsed) visibilita = false; else visibilita = true;
                return visibilita;
            }
            set
            {
                bool visibilita = value;
                if (visibilita == false) cmbmese.Visibility = Visibility.Collapsed; else cmbmese.Visibility = Visibility.Visible;
            }
        }
        public bool AnnoVisible
        {
            get
            {
                bool visibilita = false;
                if (cmbanno.Visibility == Visibility.Collapsed) visibilita = false; else visibilita = true;
                return visibilita;
            }
            set
            {
                bool visibilita = value;
                if (visibilita == false) cmbanno.Visibility = Visibility.Collapsed; else cmbanno.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Reading Testo calls ToString on the label content directly, so the label must already
        /// have content.
        /// </summary>
        public string Testo
        {
            get { return lblMese.Content.ToString(); }
            set 
            {
                lblMese.Content = value;
            }
        }
        #endregion

        #region private properties
        /// <summary>
        /// Months 1–12 are the same ClasseMese instances in both the standard and the extended
        /// list. Only the extended list gets items 13–16.
        /// </summary>
        ObservableCollection<ClasseMese> collezionestandard = new ObservableCollection<ClasseMese>();
        ObservableCollection<ClasseMese> collezioneestesa = new ObservableCollection<ClasseMese>();
        ObservableCollection<ClasseMese> collezioneanni = new ObservableCollection<ClasseMese>();
        int anno;
        bool swaccettanullo;
        TipoMeseAnno tipo;
        #endregion

        public MeseAnno()
        {

            InitializeComponent();
          // This initial instance is replaced inside the loop. Its variable serves later only as
          // the target of nameof.
          ClasseMese mese = new ClasseMese() { Mese = 0, Descrizione = string.Empty };
            for (int x = 1; x < 13; x++)
            {
                mese = new ClasseMese() { Mese = x, Descrizione = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.GetMonthName(x).ToUpper() };
                collezioneestesa.Add(mese);
                collezionestandard.Add(mese);
            }
            // Items 13 and 14 get fixed names. Items 15 and 16 take the default branch and become
            // "ULT. ELAB. 15MA" and "ULT. ELAB. 16MA" after ToUpper.
            for (int x = 13; x < 17; x++)
            {
                string desc;
                switch (x)
                {
                    case 13:
                        desc = "tredicesima";
                        break;
                    case 14:
                        desc = "Quattordicesima";
                        break;
                    default:
                        desc = "ult. elab. " + x.ToString() + "ma";
                        break;
                }
                mese = new ClasseMese() { Mese = x, Descrizione = desc.ToUpper() };
                collezioneestesa.Add(mese);
            }
            // Binds cmbmese to the standard list before the selection handlers are attached, so
            // filling the combo does not write into Mese.
            Tipo = TipoMeseAnno.Standard;
            // The upper bound is exclusive, so this adds 27 years, 2004 through 2030. ClasseMese
            // is reused with the year stored in Mese.
            for (int x = 2004; x < 2031; x++)
            {
                collezioneanni.Add(new ClasseMese() { Mese = x, Descrizione = x.ToString() });
            }
            cmbanno.ItemsSource = collezioneanni;
            // nameof yields "Mese" and "Descrizione", the same paths Tipo sets as literals for the
            // month combo.
            cmbanno.SelectedValuePath = nameof(mese.Mese);
            cmbanno.DisplayMemberPath = nameof(mese.Descrizione);
            cmbmese.SelectionChanged += cmbmese_SelectionChanged;
            cmbanno.SelectionChanged += cmbanno_SelectionChanged;
        }

        private void cmbanno_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // SetValue passes through CoerceAnnoValue, which sets the same SelectedValue back on
            // the combo.
            if (cmbanno.SelectedValue != null) SetValue(AnnoProperty, (int)cmbanno.SelectedValue);
        }

        private void cmbmese_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A cleared month selection is ignored here, so Mese keeps its last value until it is
            // set explicitly.
            if (cmbmese.SelectedValue != null) SetValue(MeseProperty,(int)cmbmese.SelectedValue);
        }

        /// <summary>
        /// Hides the inherited Focus method. The focus request runs on a pool thread after a 100 ms
        /// pause and is marshalled to the control's dispatcher. The month combo gets focus when the
        /// label is visible, otherwise the year combo does.
        /// </summary>
        public bool Focus()
        {

        
            bool esito = false;
            ThreadPool.QueueUserWorkItem(_ =>
            {
                Thread.Sleep(100);
                stkmeseanno.Dispatcher.Invoke(() =>
                { if (LabelMeseVisible) esito = cmbmese.Focus(); else esito = cmbanno.Focus(); });
            });
            return esito;
        }
        /// <summary>
        /// A value and display-text pair used for both month and year items. Mese is the selected
        /// value and Descrizione is the shown text.
        /// </summary>
        internal class ClasseMese
        {
            public int Mese { get; set; }
            public string Descrizione { get; set; }
        }
    }
}
