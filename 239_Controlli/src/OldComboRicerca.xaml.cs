/*
 * Implements a search combo: a text box for typing a key, a panel of read-only text boxes that
 * shows the chosen object's columns, and a popup holding a ListViewRicerca (lst) that lists and
 * filters the candidates. The dependency properties SelectedValue, SelectedItem, TempItem,
 * ItemsSource and Item do most of their work in coerce callbacks, which mirror each value into lst
 * and switch between the text box and the panel. TempItem holds the candidate picked in the popup
 * or found from the typed text, while SelectedItem holds the committed object. Each commit path
 * (leaving the text box, Enter or double-click in the list, Enter in Alfabetico mode) sets
 * TempItem, raises PreviewLostKeyboardFocus so a subscriber can veto by setting Handled, then
 * commits SelectedItem, redraws the panel with mostravalori and raises LostFocus. The flags
 * popupaperto, isfocuson, f3pressed and bottonepremuto carry popup and focus state from one
 * handler to the next.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Linq;
using System.Reflection;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Media;

namespace Controlli
{
    /// <summary>
    /// Interaction logic for OldComboRicerca.xaml
    /// </summary>
    public partial class OldComboRicerca : UserControl
    {
        /// <summary>
        /// Backing delegates for the public events declared below. Their add and remove accessors
        /// forward here, and the handlers in this class invoke these delegates directly instead of
        /// raising routed events.
        /// </summary>
        private event EventHandler<RoutedEventArgs> GotFocusEvent;
        private event EventHandler<ElementoEventArgs> NuovoElementoEvent;
        private event EventHandler<RoutedEventArgs> btnRicercaEvent;
        private event EventHandler<KeyboardFocusChangedEventArgs> PreviewLostKeyboardFocusEvent;
        private event EventHandler<RoutedEventArgs> LostFocusEvent;
        private event EventHandler<ElementoEventArgs> SelectedItemChangedEvent;
        /// <summary>
        /// True only while btnRicerca_PreviewMouseLeftButtonUp runs. It tells
        /// OldComboRicerca_GotFocus not to switch to the text box while the popup is being opened.
        /// </summary>
        private bool bottonepremuto = false;
        /// <summary>
        /// Backing field for TipoOldComboRicerca. Always set it through the property so the
        /// visibility of the filter panel and the add button follows it.
        /// </summary>
        private TipoOldComboRicerca tipoOldComboRicerca;
        private bool obbligatorio;
        private UserControl padre;
        private bool isenabled;
        private ObservableCollection<Colonna> colonne;
        private string selectedvaluepath;
        private string searchvaluepath;
        /// <summary>
        /// Element type of the current ItemsSource. CoerceItemsSource takes it from the first
        /// generic type argument of the collection.
        /// </summary>
        private Type tipoelementi;
        /// <summary>
        /// Copy of the Item dependency property, written by OnItemChanged.
        /// </summary>
        private object item;
        /// <summary>
        /// Format string passed to int.ToString by formattavaloreintero whenever it is not empty.
        /// </summary>
        private string formattazionericerca;

        /// <summary>
        /// Evento lanciato quando il controllo ottiene il focus ed entra in modifica
        /// </summary>
        public event EventHandler<RoutedEventArgs> GotFocus
        {
            add
            {
                GotFocusEvent += value;
            }

            remove
            {
                GotFocusEvent -= value;
            }
        }

        /// <summary>
        /// Evento lanciato alla richiesta di creazione di un nuovo elemento
        /// </summary>
        public event EventHandler<ElementoEventArgs> NuovoElemento
        {
            add
            {
                NuovoElementoEvent += value;
            }

            remove
            {
                NuovoElementoEvent -= value;
            }
        }

        /// <summary>
        /// Evento lanciato nella pressione del bottone Ricerca
        /// </summary>
        public event EventHandler<RoutedEventArgs> btnRicercaClicked
        {
            add
            {
                btnRicercaEvent += value;
            }

            remove
            {
                btnRicercaEvent -= value;
            }
        }

        /// <summary>
        /// Evento lanciato nella validazione della casella di testo con l'abbandono del focus
        /// </summary>
        public event EventHandler<KeyboardFocusChangedEventArgs> PreviewLostKeyboardFocus
        {
            add
            {
                PreviewLostKeyboardFocusEvent += value;
            }

            remove
            {
                PreviewLostKeyboardFocusEvent -= value;
            }
        }

        /// <summary>
        /// Evento lanciato quando il controllo perde il focus
        /// </summary>
        public event EventHandler<RoutedEventArgs> LostFocus
        {
            add
            {
                LostFocusEvent += value;
            }
            remove
            {
                LostFocusEvent -= value;
            }
        }

        /// <summary>
        /// Eveto lanciato quando viene variato il valore selezionato
        /// </summary>
        public event EventHandler<ElementoEventArgs> SelectedItemChanged
        {
            add
            {
                SelectedItemChangedEvent += value;
            }
            remove
            {
                SelectedItemChangedEvent -= value;
            }
        }

        /// <summary>
        /// Standard shows the filter panel inside lst and hides the add button. Alfabetico hides
        /// the filter and shows btnAggiungi, and it also changes how keys, commits and the minimum
        /// width behave in the handlers below.
        /// </summary>
        public TipoOldComboRicerca TipoOldComboRicerca
        {
            get { return tipoOldComboRicerca; }
            set
            {
                tipoOldComboRicerca = value;
                switch (tipoOldComboRicerca)
                {
                    case TipoOldComboRicerca.Standard:
                        lst.stkfiltri.Visibility = Visibility.Visible;
                        btnAggiungi.Visibility = Visibility.Collapsed;
                        break;
                    case TipoOldComboRicerca.Alfabetico:
                        lst.stkfiltri.Visibility = Visibility.Collapsed;
                        btnAggiungi.Visibility = Visibility.Visible;
                        break;
                    // Any other enum value is stored but leaves both visibilities as they were.
                    default:
                        break;
                }
            }
        }

        /// <summary>
        /// Indica se il campo deve, oppure no, essere obbligatorio nella fase di validazione.
        /// </summary>
        public bool Obbligatorio
        {
            get { return obbligatorio; }
            set { obbligatorio = value; }
        }

        /// <summary>
        /// Indica se la navigazione nella popup migra il valore nel controllo
        /// </summary>
        public bool? IsSynchronizedWithCurrentItem
        {
            get { return lst.IsSynchronizedWithCurrentItem; }
            set { lst.IsSynchronizedWithCurrentItem = value; }
        }

        /// <summary>
        /// Proprietà intera che serve per impostare il nome del campo su cui fare la ricerca
        /// </summary>
        public string SearchMemberPath
        {
            // Stored only in lst.CampoRicercaDefault. It is the property compared with the typed
            // text in Alfabetico mode, the filter field when the typed text matches nothing, and
            // the property that btnAggiungi_Click fills with the text.
            get { return lst.CampoRicercaDefault; }
            set { lst.CampoRicercaDefault = value; }
        }

        /// <summary>
        /// Proprietà intera per attivare o disattivare il controllo
        /// </summary>
        public bool IsEnabled
        {
            get { return isenabled; }
            set
            {
                isenabled = value;
                this.caselladitesto.IsEnabled = value;
                this.stkmostra.IsEnabled = value;
                this.btnRicerca.IsEnabled = value;
            }
        }

        /// <summary>
        /// Proprietà intera che restituisce il testo contenuto nella casella di testo del controllo
        /// </summary>
        public string Text
        {
            // Reads and writes caselladitesto directly. Setting Text does not run the lookup; the
            // lookup happens only when the text box loses keyboard focus.
            get { return caselladitesto.Text.ToString(); }
            set
            {
                caselladitesto.Text = value;
            }
        }

        /// <summary>
        /// Proprietà intera per trasferire un oggetto ContextMenu all'interno della casella di testo del controllo
        /// </summary>
        public ContextMenu ContextMenu
        {
            get { return caselladitesto.ContextMenu; }
            set { caselladitesto.ContextMenu = value; }
        }

        /// <summary>
        /// Insieme delle colonne attribuite al controllo
        /// </summary>
        public ObservableCollection<Colonna> Colonne
        {
            get
            { return colonne; }
            set
            {
                // The setter replaces the reference used by both this control and lst. The
                // CollectionChanged handler attached in the constructor stays on the collection
                // that was current then.
                colonne = value;
                lst.Colonne = value;
            }
        }

        /// <summary>
        /// Set by F3 in the text box. The next run of caselladitesto_PreviewLostKeyboardFocus
        /// clears it and returns at once, so that focus loss commits nothing.
        /// </summary>
        private bool f3pressed = false;
        /// <summary>
        /// Proprietà usata per Binding a uno dei due controlli di origine dati del controllo.
        /// Il valore indica il campo dell'oggetto selezionato nella lista, che sarà linkato nella ricerca del controllo
        /// </summary>
        public object SelectedValue
        {
            get { return (object)GetValue(SelectedValueProperty); }
            set
            {
                SetValue(SelectedValueProperty, value);
            }
        }

        /// <summary>
        /// Binds two-way by default. The value actually stored is whatever CoerceSelectedValue
        /// returns, which is lst.SelectedValue after the lookup, so a value that matches no item or
        /// formats to null can end up stored as null.
        /// </summary>
        public static readonly DependencyProperty SelectedValueProperty = DependencyProperty.Register("SelectedValue", typeof(object), typeof(OldComboRicerca),
                                                                                                    new FrameworkPropertyMetadata(null,
                                                                                                    FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
                                                                                                    new PropertyChangedCallback(OnSelectedValueChanged),
                                                                                                    new CoerceValueCallback(CoerceSelectedValue)));


        /// <summary>
        /// Runs after coercion has stored the new value. When the search path and the selected path
        /// are the same, it pushes the value into lst again, formatted when FormattazioneRicerca is
        /// set. When the paths differ, it does nothing, because CoerceSelectedValue has already
        /// done the lookup.
        /// </summary>
        private static void OnSelectedValueChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            OldComboRicerca controllo = d as OldComboRicerca;
            if (controllo.searchvaluepath == controllo.selectedvaluepath)
                if (string.IsNullOrEmpty(controllo.FormattazioneRicerca))
                    controllo.lst.SelectedValue = controllo.SelectedValue;
                else
                    controllo.lst.SelectedValue = controllo.formattavaloreintero(controllo.SelectedValue);
        }
        /// <summary>
        /// Resolves the incoming value to an item in lst and updates the visuals. When the paths
        /// are the same, lst finds the item by value directly. Otherwise lst.SelectedValuePath is
        /// switched to the selected path just for the lookup and then restored to the search path.
        /// For example, with search path Codice and selected path Id, the value 7 is matched
        /// against Id, and the text box then shows the matched item's Codice.
        /// </summary>
        private static object CoerceSelectedValue(DependencyObject d, object value)
        {
            OldComboRicerca controllo = d as OldComboRicerca;
            //Se i path rispetto cui associare la ricerca sono uguali non ci sono problemi
            if (controllo.searchvaluepath == controllo.selectedvaluepath)
            {
                if (string.IsNullOrEmpty(controllo.FormattazioneRicerca))
                    controllo.lst.SelectedValue = value;
                else
                    controllo.lst.SelectedValue = controllo.formattavaloreintero(value);
                // A match redraws the panel only while the control is not being edited (isfocuson
                // false), so a value arriving during typing does not hide the text box. The text
                // box always gets the match's SearchValuePath, read as a direct property name.
                if (controllo.lst.SelectedItem != null)
                {
                    if (!controllo.isfocuson)
                        controllo.mostravalori(controllo, controllo.lst.SelectedItem);
                    controllo.caselladitesto.Text = controllo.lst.SelectedItem.GetType().GetProperty(controllo.SearchValuePath).GetValue(controllo.lst.SelectedItem, null).ToString();
                }
                else
                {
                    // No match: the text is emptied, the text box takes the panel's width, and the
                    // text box is shown in place of the panel.
                    controllo.Text = string.Empty;
                    controllo.caselladitesto.Text = string.Empty;
                    controllo.caselladitesto.Width = controllo.stkmostra.Width;
                    controllo.stkmostra.Visibility = Visibility.Collapsed;
                    controllo.caselladitesto.Visibility = Visibility.Visible;
                }

            }
            else //se il path del valore da cercare è diverso dal path del valore selezionato
            {
                //faccio ripulitura della lista perchè imposterò il valore rispetto al campo cercato
                if (controllo.lst.SelectedValue != null)
                {
                    // Clears the old selection and the candidate first, so a previous item cannot
                    // remain selected when the new value matches nothing.
                    controllo.lst.SelectedItem = null;
                    controllo.TempItem = null;
                }
                //imposto la ricerca sul campo selezionato anzichè quello di ricerca
                controllo.lst.SelectedValuePath = controllo.selectedvaluepath;
                //imposto il valore di ricerca
                if (string.IsNullOrEmpty(controllo.FormattazioneRicerca))
                    controllo.lst.SelectedValue = value;
                else
                {
                    controllo.lst.SelectedValue = controllo.formattavaloreintero(value);
                }
                if (controllo.lst.SelectedItem != null)
                {
                    if (!controllo.isfocuson)
                        controllo.mostravalori(controllo, controllo.lst.SelectedItem);
                    controllo.caselladitesto.Text = controllo.lst.SelectedItem.GetType().GetProperty(controllo.SearchValuePath).GetValue(controllo.lst.SelectedItem, null).ToString();
                }
                else
                {
                    controllo.Text = string.Empty;
                    controllo.caselladitesto.Text = string.Empty;
                    controllo.caselladitesto.Width = controllo.stkmostra.Width;
                    controllo.stkmostra.Visibility = Visibility.Collapsed;
                    controllo.caselladitesto.Visibility = Visibility.Visible;
                }
                //riporto sul nottro a i campi di ricerca e relativa selezione
                controllo.lst.SelectedValuePath = controllo.searchvaluepath;
            }
            // Asks an existing two-way binding to write the current value back to its source
            // before the coerced value is returned.
            BindingExpression be = controllo.GetBindingExpression(SelectedValueProperty);
            if (be != null)
            {
                be.UpdateSource();
            }
            return controllo.lst.SelectedValue;
        }

        /// <summary>
        /// Proprietà del path su cui sarà effettuata la ricerca
        /// </summary>
        public string SelectedValuePath
        {
            get { return selectedvaluepath; }
            set
            {
                selectedvaluepath = value;
                if (string.IsNullOrEmpty(SearchValuePath))
                {
                    lst.SelectedValuePath = value;
                    searchvaluepath = value;
                }
            }
        }


        /// <summary>
        ///  Proprietà del path su cui focalizzare la ricerca
        /// </summary>
        public string SearchValuePath
        {
            get { return searchvaluepath; }
            set
            {
                searchvaluepath = value;
                lst.SelectedValuePath = value;
            }
        }

        /// <summary>
        /// Proprietà usata per Binding della lista di elementi ad uno dei controlli di origine dati del controllo.
        /// </summary>
        public IEnumerable ItemsSource
        {
            get { return (IEnumerable)GetValue(ItemsSourceProperty); }
            set
            {
                SetValue(ItemsSourceProperty, value);
            }
        }

        /// <summary>
        /// Binds two-way by default. The coerce callback feeds lst and records the element type;
        /// the changed callback then assigns the coerced value to lst again.
        /// </summary>
        public static readonly DependencyProperty ItemsSourceProperty = DependencyProperty.Register("ItemsSource", typeof(IEnumerable), typeof(OldComboRicerca),
                                                                                                        new FrameworkPropertyMetadata(null,
                                                                                                        FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
                                                                                                        new PropertyChangedCallback(OnItemsSourceChanged),
                                                                                                        new CoerceValueCallback(CoerceItemsSource)));


        private static void OnItemsSourceChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            OldComboRicerca controllo = d as OldComboRicerca;
            controllo.lst.ItemsSource = controllo.ItemsSource;
        }

        /// <summary>
        /// Needs a generic collection, or an ICollectionView over one. The first type argument
        /// becomes tipoelementi. For example, a List&lt;int?&gt; gives int?, so nullable is set to
        /// true, while a List&lt;T&gt; of a plain class gives false.
        /// </summary>
        private static object CoerceItemsSource(DependencyObject d, object value)
        {
            OldComboRicerca controllo = d as OldComboRicerca;
            // With a null source the inner list loses both bridator source and any items left in it,
            // and the element type is left as it was.
            if (value == null)
            {
                controllo.lst.lista.ItemsSource = null;
                controllo.lst.lista.Items.Clear();
            }
            else
            {
                controllo.lst.ItemsSource = value as IEnumerable;
            }

            if (value != null)
            {
                //qui controllo se il valore su cui associare la lista è già il custom collectionview
                if (value is ICollectionView)
                {
                    ICollectionView cw = value as ICollectionView;
                    if (cw != null)
                        controllo.tipoelementi = cw.SourceCollection.GetType().GetGenericArguments()[0];

                }
                else
                    controllo.tipoelementi = value.GetType().GetGenericArguments()[0];
                if (controllo.tipoelementi.IsGenericType && controllo.tipoelementi.GetGenericTypeDefinition() == typeof(Nullable<>))
                    controllo.nullable = true;
                else
                    controllo.nullable = false;
            }
            // Returns what lst now holds. A null source therefore comes back as lst.ItemsSource
            // after the list was cleared, not necessarily null.
            return controllo.lst.ItemsSource;
        }

        /// <summary>
        /// Proprietà usata per Binding ad uno dei controlli di origine dati del controllo.
        /// </summary>
        public object TempItem
        {
            get { return (object)GetValue(TempItemProperty); }
            set
            {
                SetValue(TempItemProperty, value);
            }
        }

        /// <summary>
        /// The candidate item, kept apart from the committed SelectedItem. Setting it mirrors the
        /// item into lst.SelectedItem, and the commit paths compare it with SelectedItem before
        /// copying it over.
        /// </summary>
        public static readonly DependencyProperty TempItemProperty = DependencyProperty.Register("TempItem", typeof(object), typeof(OldComboRicerca),
                                                                                                    new FrameworkPropertyMetadata(null,
                                                                                                    FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
                                                                                                    new PropertyChangedCallback(OnTempItemChanged),
                                                                                                    new CoerceValueCallback(CoerceTempItem)));


        private static void OnTempItemChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            OldComboRicerca controllo = d as OldComboRicerca;
            controllo.lst.SelectedItem = controllo.TempItem;
        }
        /// <summary>
        /// Accepts any value unchanged.
        /// </summary>
        private static object CoerceTempItem(DependencyObject d, object value)
        {
            OldComboRicerca controllo = d as OldComboRicerca;
            return value;
        }


        /// <summary>
        /// Proprietà usata per Binding ad uno dei controlli di origine dati del controllo.
        /// Il valore indica l'oggetto selezionato associato alla lista
        /// </summary>
        public object SelectedItem
        {
            get { return (object)GetValue(SelectedItemProperty); }
            set
            {
                SetValue(SelectedItemProperty, value);
            }
        }

        /// <summary>
        /// The committed object. The coerce callback updates the panel, derives SelectedValue and
        /// notifies subscribers, and the changed callback then aligns TempItem and lst with the
        /// stored value.
        /// </summary>
        public static readonly DependencyProperty SelectedItemProperty = DependencyProperty.Register("SelectedItem", typeof(object), typeof(OldComboRicerca),
                                                                                                                    new FrameworkPropertyMetadata(null,
                                                                                                                    FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
                                                                                                                    new PropertyChangedCallback(OnSelectedItemChanged),
                                                                                                                    new CoerceValueCallback(CoerceSelectedItem)));
        /// <summary>
        /// Copies the committed item into TempItem and lst.SelectedItem and redraws the panel. A
        /// null item leaves the panel as CoerceSelectedItem set it, because mostravalori returns at
        /// once on null.
        /// </summary>
        private static void OnSelectedItemChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            OldComboRicerca controllo = d as OldComboRicerca;
            controllo.TempItem = controllo.SelectedItem;
            controllo.lst.SelectedItem = controllo.SelectedItem;
            controllo.mostravalori(controllo, controllo.SelectedItem);
        }
        /// <summary>
        /// Null clears the display and notifies subscribers. A non-null item has SelectedValuePath
        /// resolved on it so that SelectedValue can be derived, which in turn runs
        /// CoerceSelectedValue and selects the item in lst.
        /// </summary>
        private static object CoerceSelectedItem(DependencyObject d, object value)
        {
            OldComboRicerca controllo = d as OldComboRicerca;
            if (value == null)
            {
                controllo.caselladitesto.Width = controllo.stkmostra.Width;
                controllo.stkmostra.Visibility = Visibility.Collapsed;
                controllo.caselladitesto.Visibility = Visibility.Visible;
                controllo.caselladitesto.Text = string.Empty;
                // Subscribers are told about the cleared selection before the coerced null is
                // stored.
                controllo.SelectedItemChangedEvent(controllo, new ElementoEventArgs { Elemento = null });
                return null;
            }
            else
            {
                controllo.mostravalori(controllo, value);
                // A dotted path is walked one segment at a time through property types. For
                // example, "A.B" finds property A on the item's type, then B on A's type, and p
                // ends as B's PropertyInfo. A segment with no matching name leaves p and type at
                // the last match.
                string[] percorso = controllo.SelectedValuePath.Split('.');
                PropertyInfo p = null;
                if (percorso.Length > 1)
                {
                    Type type = null;
                    for (int i = 0; i < percorso.Length; i++)
                    {
                        if (i == 0)
                        {
                            foreach (PropertyInfo pi in value.GetType().GetProperties())
                            {
                                if (pi.Name == percorso[0])
                                {
                                    type = pi.PropertyType;
                                    p = pi;
                                    break;
                                }
                            }
                        }
                        else
                        {
                            foreach (var pi in type.GetProperties())
                            {
                                if (pi.Name == percorso[i])
                                {
                                    type = pi.PropertyType;
                                    p = pi;
                                    break;
                                }
                            }
                        }
                    }
                }
                else
                    p = value.GetType().GetProperty(controllo.SelectedValuePath);
                // Without a format the value is stored as bridator string; with a format it goes
                // through formattavaloreintero, so zero or non-numeric values become null.
                if (string.IsNullOrEmpty(controllo.FormattazioneRicerca))
                    controllo.SelectedValue = p.GetValue(value, null).ToString();
                else
                    controllo.SelectedValue = controllo.formattavaloreintero(p.GetValue(value, null));
                // Subscribers are notified only after SelectedValue has been derived from the new
                // item.
                controllo.SelectedItemChangedEvent(controllo, new ElementoEventArgs { Elemento = value });
                // After SelectedItem is set, the TempItem binding is also pushed to bridator source so
                // both bound properties agree.
                BindingExpression be = controllo.GetBindingExpression(TempItemProperty);
                if (be != null)
                {
                    be.UpdateSource();
                }
                return value;
            }
        }

        /// <summary>
        /// Proprietà usata per Binding ad uno dei controlli di origine dati del controllo.
        /// Il valore indica il campo dell'oggetto selezionato nella lista, che sarà linkato nella ricerca del controllo
        /// </summary>
        public object Item
        {
            get { return (object)GetValue(ItemProperty); }
            set
            {
                SetValue(ItemProperty, value);
            }
        }

        /// <summary>
        /// Read-only display mode: setting Item to an object turns the control into a disabled
        /// viewer of that single object. Null is stored and changes nothing else.
        /// </summary>
        public static readonly DependencyProperty ItemProperty = DependencyProperty.Register("Item", typeof(object), typeof(OldComboRicerca),
                                                                                                new FrameworkPropertyMetadata(null,
                                                                                                FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
                                                                                                new PropertyChangedCallback(OnItemChanged),
                                                                                                new CoerceValueCallback(CoerceItem)));


        private static void OnItemChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            OldComboRicerca controllo = d as OldComboRicerca;
            controllo.item = controllo.Item;
        }
        /// <summary>
        /// Builds an ObservableCollection of the value's runtime type through reflection, adds the
        /// value to it, and makes that collection the ItemsSource. It then reads element 0 back as
        /// the candidate, uses the first property reported by GetProperties as SelectedValuePath,
        /// disables editing and the search button, and draws the panel from that object.
        /// </summary>
        private static object CoerceItem(DependencyObject d, object value)
        {
            if (value == null)
            {
                return null;
            }
            else
            {
                OldComboRicerca controllo = d as OldComboRicerca;
                //inizializzo la collezione dell'oggetto da ricercare con un solo elemento
                Type tipoObservableCollection = typeof(ObservableCollection<>).MakeGenericType(value.GetType());
                object l = Activator.CreateInstance(tipoObservableCollection);
                //Aggiungo alla collezione l'elemento dell'oggetto da ricercare mediante reflection
                var singolaColonna = tipoObservableCollection.GetMethod("Add");
                singolaColonna.Invoke(l, new object[] { value });
                //Aggiorno la lista il risultato della popup di ricerca
                controllo.ItemsSource = l as IEnumerable;
                //imposto il primo elemento della lista come valore di riferimento della ricerca
                var metodi = tipoObservableCollection.GetMethods();
                singolaColonna = tipoObservableCollection.GetMethod("get_Item");
                object ob = singolaColonna.Invoke(l, new object[] { 0 });
                controllo.SelectedValuePath = ob.GetType().GetProperties()[0].Name;
                controllo.TempItem = ob;
                //il controllo è in stato di sola lettura quindi lo disattivo
                controllo.IsEnabled = false;
                controllo.Focusable = false;
                controllo.btnRicerca.Visibility = Visibility.Collapsed;
                //carico direttamente i campi nella mostra
                controllo.mostravalori(controllo, ob);
                return value;
            }
        }

        /// <summary>
        /// Proprietà usata per formattare il valore passato per la ricerca
        /// </summary>
        public string FormattazioneRicerca
        {
            get { return formattazionericerca; }
            set
            {
                formattazionericerca = value;
            }
        }

        /// <summary>
        /// Proprietà che restituisce o imposta il valore se il controllo è focalizzabile o meno
        /// </summary>
        public new bool Focusable
        {
            get { return caselladitesto.Focusable; }
            set { caselladitesto.Focusable = value; }
        }

        /// <summary>
        /// True after this control opened the popup through a button, a key or typing.
        /// popup_Closed, the Escape key, a commit and losing focus set it back to false. The search
        /// button uses it to choose between opening and closing.
        /// </summary>
        private bool popupaperto = false;
        /// <summary>
        /// True between OldComboRicerca_GotFocus and a commit or LostFocusEvent. While it is true,
        /// value changes and resizes do not redraw the panel.
        /// </summary>
        private bool isfocuson = false;
        /// <summary>
        /// lst and the popup are created with the control. The constructor makes lst the popup's
        /// child.
        /// </summary>
        ListViewRicerca lst = new ListViewRicerca();
        Popup popup = new Popup();
        /// <summary>
        /// Set by CoerceItemsSource from the element type.
        /// </summary>
        bool nullable = false;
        /// <summary>
        /// Costruttore del controllo
        /// </summary>
        public OldComboRicerca()
        {
            // InitializeComponent must run first, because caselladitesto, stkmostra and the
            // buttons come from the XAML.
            InitializeComponent();

            Colonne = new ObservableCollection<Colonna>();
            //Tutte le volte che viene variato il binding della collezione, ri-renderizzo le colonne della collezione
            Colonne.CollectionChanged += Colonne_CollectionChanged;
            //Visualizzo il popup di ricerca
            lst.MouseDoubleClick += lst_MouseDoubleClick;

            // The popup shares the control's lifetime; StaysOpen false lets it close when the user
            // clicks elsewhere.
            lst.IsInCombo = true;
            caselladitesto.TextChanged += caselladitesto_TextChanged;
            popup.Child = lst;
            popup.PlacementTarget = this;
            popup.StaysOpen = false;
            stkmostra.MouseLeftButtonDown += stkmostra_MouseLeftButtonDown;
            caselladitesto.GotFocus += caselladitesto_GotFocus;
            caselladitesto.KeyDown += caselladitesto_KeyDown;
            lst.EnterDown += lst_EnterDown;
            // Because this class hides GotFocus, LostFocus and PreviewLostKeyboardFocus, these
            // three subscriptions attach to the private delegates. Focus(), tb_GotFocus and the
            // commit paths therefore reach these handlers when they raise the delegates.
            this.GotFocus += OldComboRicerca_GotFocus;
            btnRicerca.PreviewMouseLeftButtonUp += btnRicerca_PreviewMouseLeftButtonUp;
            this.lst.KeyDown += lst_KeyDown;
            this.KeyDown += OldComboRicerca_KeyDown;
            this.popup.Closed += popup_Closed;
            this.popup.Opened += popup_Opened;
            this.PreviewLostKeyboardFocus += OldComboRicerca_PreviewLostKeyboardFocus;
            this.LostFocus += OldComboRicerca_LostFocus;
            this.SelectedItemChangedEvent += OldComboRicerca_SelectedItemChangedEvent; ;
            this.Unloaded += OldComboRicerca_Unloaded;
            this.btnRicercaClicked += OldComboRicerca_btnRicercaClicked;
            this.DataContextChanged += OldComboRicerca_DataContextChanged;
            // Attaches the text box commit handlers for the first time. Later code detaches and
            // reattaches them around programmatic focus moves.
            AbilitaEventiCasella();

            lst.txtfiltro.GotFocus += txtfiltro_GotFocus;
            lst.txtfiltro.LostFocus += txtfiltro_LostFocus;
            //imposto come stile di partenza quello stardard personalizzato con i pulsanti di delete e ricerca
            Obbligatorio = false;
            // Assigned through the property so the Standard visibility rules are applied when the
            // control is created.
            TipoOldComboRicerca = TipoOldComboRicerca.Standard;
            NuovoElemento += OldComboRicerca_NuovoElemento;
            this.caselladitesto.KeyUp += caselladitesto_KeyUp;
        }

        /// <summary>
        /// Puts back the commit handler that caselladitesto_PreviewLostKeyboardFocus removes from
        /// itself when typed text opened the filtered popup.
        /// </summary>
        private void txtfiltro_LostFocus(object sender, RoutedEventArgs e)
        {
            this.caselladitesto.PreviewLostKeyboardFocus += caselladitesto_PreviewLostKeyboardFocus;
        }

        /// <summary>
        /// Runs only in Alfabetico mode. Down arrow opens the popup and moves focus into the list
        /// when it has items. Any other key opens the popup, copies the text into the popup filter
        /// and selects the first match, or closes the popup once the text is empty. The result is a
        /// live filter as the user types.
        /// </summary>
        private void caselladitesto_KeyUp(object sender, KeyEventArgs e)
        {
            if (TipoOldComboRicerca == TipoOldComboRicerca.Alfabetico && e.Key == Key.Down)
            {
                if (!popup.IsOpen)
                {
                    popup.IsOpen = true;
                    popupaperto = true;
                }
                if (lst.lista.Items.Count > 0)
                {
                    lst.lista.Focus();
                }
            }
            else if (TipoOldComboRicerca == TipoOldComboRicerca.Alfabetico)
            {
                if (caselladitesto.IsNullOrEmpty())
                {
                    popup.IsOpen = false;
                    popupaperto = false;
                }
                else
                {
                    if (!popup.IsOpen)
                    {
                        popup.IsOpen = true;
                        popupaperto = true;
                    }
                    lst.txtfiltro.Text = caselladitesto.Text.ToString();
                    lst.lista.SelectFirst();
                }
            }
        }

        private void OldComboRicerca_NuovoElemento(object sender, ElementoEventArgs e)
        {

        }

        private void txtfiltro_GotFocus(object sender, RoutedEventArgs e)
        {

        }

        /// <summary>
        /// Bindings present on this control for TempItem, SelectedValue and SelectedItem are
        /// applied to lst as well. The same dependency property identifiers are used as targets,
        /// after every binding lst already had is cleared.
        /// </summary>
        private void OldComboRicerca_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            OldComboRicerca oldcombo = (OldComboRicerca)sender;

            BindingExpression exp = oldcombo.GetBindingExpression(OldComboRicerca.TempItemProperty);
            #region ripristina i binding
            BindingOperations.ClearAllBindings(lst);
            Binding b = new Binding();
            if (exp != null)
            {
                b.Source = DataContext;
                b.Path = exp.ParentBinding.Path;
                b.Mode = BindingMode.TwoWay;
                b.ValidatesOnDataErrors = true;
                b.ValidatesOnExceptions = false;
                b.NotifyOnValidationError = true;
                b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                b = exp.ParentBinding;
                lst.SetBinding(OldComboRicerca.TempItemProperty, b);
            }

            exp = oldcombo.GetBindingExpression(OldComboRicerca.SelectedValueProperty);
            if (exp != null)
            {
                b.Source = DataContext;
                b.Path = exp.ParentBinding.Path;
                b.Mode = BindingMode.TwoWay;
                b.ValidatesOnDataErrors = true;
                b.ValidatesOnExceptions = false;
                b.NotifyOnValidationError = true;
                b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                b = exp.ParentBinding;
                lst.SetBinding(OldComboRicerca.SelectedValueProperty, b);
            }

            exp = oldcombo.GetBindingExpression(OldComboRicerca.SelectedItemProperty);
            if (exp != null)
            {
                b.Source = DataContext;
                b.Path = exp.ParentBinding.Path;
                b.Mode = BindingMode.TwoWay;
                b.ValidatesOnDataErrors = true;
                b.ValidatesOnExceptions = false;
                b.NotifyOnValidationError = true;
                b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                b = exp.ParentBinding;
                lst.SetBinding(OldComboRicerca.SelectedItemProperty, b);
            }
            #endregion
        }

        private void OldComboRicerca_btnRicercaClicked(object sender, RoutedEventArgs e)
        {

        }

        private void OldComboRicerca_Unloaded(object sender, RoutedEventArgs e)
        {
            // Closes the popup when the control is unloaded, so it does not stay shown over the
            // window.
            this.popup.IsOpen = false;
        }

        private void popup_Opened(object sender, EventArgs e)
        {
            // chkcontiene in the list is set back to checked each time the popup opens.
            lst.chkcontiene.IsChecked = true;
        }

        /// <summary>
        /// bottonepremuto stays true for the whole handler, so the class's Focus() marks the
        /// control focused without switching to the text box. The text box handlers are detached
        /// while focus moves into the list or its filter, so that focus loss does not commit
        /// anything.
        /// </summary>
        private void btnRicerca_PreviewMouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            bottonepremuto = true;
            if (!this.IsFocused)
                this.Focus();
            DisabilitaEventiCasella();
            // Toggles the popup. When it opens with a current selection, the list scrolls to that
            // selection and takes focus; otherwise focus goes to the filter box.
            if (!popupaperto)
            {
                popup.IsOpen = true;
                popupaperto = true;
                if (lst.SelectedItem != null)
                {
                    lst.ScrollIntoView(lst.SelectedItem);
                    lst.lista.Focus();
                }
                else
                    lst.txtfiltro.Focus();

            }
            else
            {
                popup.IsOpen = false;
                popupaperto = false;
            }
            AbilitaEventiCasella();
            // Subscribers receive the text box as sender, with the routed event set to
            // ButtonBase.ClickEvent.
            RoutedEventArgs r = new RoutedEventArgs();
            r.RoutedEvent = ButtonBase.ClickEvent;
            btnRicercaEvent(caselladitesto, r);
            bottonepremuto = false;
        }
        /// <summary>
        /// Escape closes the popup and calls the class's Focus(), which returns the control to text
        /// editing. In Alfabetico mode Enter commits the list's highlighted item as SelectedItem
        /// directly.
        /// </summary>
        private void OldComboRicerca_KeyDown(object sender, KeyEventArgs e)
        {

            if (e.Key == Key.Escape)
            {
                popup.IsOpen = false;
                this.Focus();
                popupaperto = false;
            }
            if (this.TipoOldComboRicerca == TipoOldComboRicerca.Alfabetico && e.Key == Key.Enter)
            {
                this.SelectedItem = this.lst.lista.SelectedItem;
                this.popupaperto = false;
                this.popup.IsOpen = false;
            }
        }

        private void popup_Closed(object sender, EventArgs e)
        {
            popupaperto = false;
        }
        /// <summary>
        /// The display text boxes forward their focus to GotFocusEvent. Clicking a shown column
        /// therefore switches the control back to the editable text box.
        /// </summary>
        private void tb_GotFocus(object sender, RoutedEventArgs e)
        {
            GotFocusEvent(sender, e);
        }

        /// <summary>
        /// Funzione che mostra i risultati dell'oggetto passato all'interno di altrettanti controlli di tipo TextBox con Width calcolata in base alle dimensioni del controllo e della Lunghezza minima dei testi inseriti
        /// </summary>
        /// <param name="oggetto"></param>
        /// <param name="value"></param>
        private void mostravalori(OldComboRicerca oggetto, object value)
        {
            // Nothing is drawn for null, and the current visuals are kept.
            if (value == null)
                return;
            // The panel takes the text box's place and width, and its children are rebuilt from
            // scratch on every call.
            oggetto.stkmostra.Visibility = Visibility.Visible;
            oggetto.stkmostra.Width = oggetto.caselladitesto.Width;
            oggetto.caselladitesto.Visibility = Visibility.Collapsed;
            Type type = value.GetType();
            object ob = Activator.CreateInstance(type);
            ob = value;
            oggetto.stkmostra.Children.Clear();
            IEnumerable<Colonna> colonneVisibili = oggetto.Colonne.Where(x => x.DisplayMemberVisible);
            double larghezzaReale = 0;
            foreach (Colonna c in colonneVisibili)
            {
                // This TextBox exposes Tipo and LunghezzaMax, which the width rules below rely on.
                TextBox tb = new TextBox();
                tb.Tipo = TipoTexbox.Standard;
                object txt;
                // A name with a dot after its first character is read one segment at a time. For
                // example, "A.B" reads A from the object and then B from that value. A leading dot
                // does not count, so such a name is read as one property name.
                if (c.NomeProperty.IndexOf('.') > 0)
                {
                    object valore = null;
                    string[] cutted = c.NomeProperty.Split('.');
                    for (int i = 0; i < cutted.Length; i++)
                    {
                        if (valore == null)
                            valore = ob.GetType().GetProperty(cutted[i]).GetValue(ob, null);
                        else
                            valore = valore.GetType().GetProperty(cutted[i]).GetValue(valore, null);
                    }
                    txt = valore;
                }
                else
                {
                    txt = ob.GetType().GetProperty(c.NomeProperty).GetValue(ob, null);
                }

                // A null property value is shown as empty text. It also counts as length 0 in the
                // width calculation below.
                if (txt == null)
                {
                    tb.Text = string.Empty;
                    txt = string.Empty;
                }
                else
                    tb.Text = txt.ToString();

                tb.Height = oggetto.stkmostra.Height;
                tb.GotFocus += tb_GotFocus;

                tb.Height = 23;
                oggetto.stkmostra.Children.Add(tb);
                // Every column except the last is sized to bridator trimmed text length, with one extra
                // character for the first column; the last column takes the remaining width.
                if (c != colonneVisibili.Last())
                {
                    tb.LunghezzaMax = (txt.ToString().Trim()).Length;
                    if (c == colonneVisibili.First())
                        tb.LunghezzaMax += 1;
                    larghezzaReale += DimensioneCarettere.Calcola(tb.LunghezzaMax);
                }
                else if (c == colonneVisibili.Last())
                {
                    if (double.IsNaN(oggetto.stkmostra.Width))
                        if (!double.IsNaN(this.Width) && this.Width > 0)
                            oggetto.stkmostra.Width = this.Width - 24;
                    if (oggetto.stkmostra.Width - larghezzaReale < 0)
                        larghezzaReale += (oggetto.stkmostra.Width - larghezzaReale);
                    tb.Width = oggetto.stkmostra.Width - larghezzaReale;
                    tb.Height = 23;
                }


            }
        }

        /// <summary>
        /// Abilitazione eventi personalizzati per casella di testo
        /// </summary>
        private void AbilitaEventiCasella()
        {
            caselladitesto.PreviewLostKeyboardFocus += caselladitesto_PreviewLostKeyboardFocus;
            caselladitesto.LostFocus += caselladitesto_LostFocus;
        }

        /// <summary>
        /// Disabilitazione eventi personalizzati per casella di testo
        /// </summary>
        private void DisabilitaEventiCasella()
        {
            // Removing a handler that is not attached has no effect. Each extra
            // AbilitaEventiCasella without a matching removal, however, attaches another copy, and
            // every copy runs on each focus loss.
            caselladitesto.PreviewLostKeyboardFocus -= caselladitesto_PreviewLostKeyboardFocus;
            caselladitesto.LostFocus -= caselladitesto_LostFocus;
        }

        /// <summary>
        /// Escape inside the list closes the popup and returns to text editing through the class's
        /// Focus(). popup_Closed then resets popupaperto.
        /// </summary>
        private void lst_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Escape)
            {
                popup.IsOpen = false;
                this.Focus();
            }
        }

        /// <summary>
        /// F3 opens the popup on the current item, or selects the first item, and then moves focus
        /// to the filter box. The commit handler is detached during that move, so f3pressed is
        /// still set afterwards and makes the next commit attempt return early.
        /// </summary>
        private void caselladitesto_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.F3)
            {
                f3pressed = true;
                popup.IsOpen = true;
                if (lst.SelectedItem != null)
                    lst.lista.ScrollIntoView(lst.SelectedItem);
                else
                    lst.lista.SelectFirst();
                DisabilitaEventiCasella();
                lst.txtfiltro.Focus();
                AbilitaEventiCasella();
            }
        }

        /// <summary>
        /// Reached through GotFocusEvent, not through WPF focus routing. It switches to the text
        /// box unless the search button is in the middle of opening the popup.
        /// </summary>
        private void OldComboRicerca_GotFocus(object sender, RoutedEventArgs e)
        {
            isfocuson = true; ;
            if (!bottonepremuto)
                abilitacaselladitesto();
        }
        /// <summary>
        /// Enter on a list item makes it the candidate, then lets PreviewLostKeyboardFocus
        /// subscribers veto it. A veto returns focus to lst and leaves SelectedItem unchanged.
        /// Otherwise the item is committed, the popup closes, the panel is redrawn, LostFocusEvent
        /// is raised, and focus moves to the next element.
        /// </summary>
        private void lst_EnterDown(object sender, ElementoEventArgs e)
        {
            if (e.Elemento != null)
            {

                SetValue(TempItemProperty, e.Elemento);
                // A synthetic event argument with no device and timestamp 0. Subscribers see only
                // its RoutedEvent and set Handled to veto.
                KeyboardFocusChangedEventArgs k = new KeyboardFocusChangedEventArgs(null, 0, null, null);
                k.RoutedEvent = UIElement.LostFocusEvent;
                PreviewLostKeyboardFocusEvent(this, k);
                if (k.Handled)
                {
                    lst.Focus();
                    return;
                }
                if (SelectedItem != TempItem)
                    SelectedItem = TempItem;
                popup.IsOpen = false;
                mostravalori(this, SelectedItem);
                KeyboardFocusChangedEventArgs args = new KeyboardFocusChangedEventArgs(null, 0, null, null);
                args.RoutedEvent = UIElement.LostFocusEvent;
                LostFocusEvent(this, args);
                MoveFocus(new TraversalRequest(FocusNavigationDirection.Next));
            }
        }

        /// <summary>
        /// Runs when the class raises LostFocusEvent after a commit. It resets the popup and focus
        /// flags and removes the list filter, so the next opening shows every item.
        /// </summary>
        private void OldComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            if (popup.IsOpen)
                popup.IsOpen = false;
            isfocuson = false;
            popupaperto = false;
            lst.Filter = null;
        }

        private void OldComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {

        }

        private void OldComboRicerca_SelectedItemChangedEvent(object sender, ElementoEventArgs e)
        {

        }

        private void caselladitesto_GotFocus(object sender, RoutedEventArgs e)
        {
            // Entering the text box closes any open popup and removes the filter.
            if (popup.IsOpen)
                popup.IsOpen = false;
            lst.Filter = null;
        }

        private void stkmostra_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            abilitacaselladitesto();

        }

        /// <summary>
        /// Metodo personalizzato che consente la disabilitazione del pannello di mostra e l'abilitazione della casella di ricerca inserendo all'interno della stessa il 
        /// valore selezionato rispetto alla colonna post selezionata 
        /// </summary>
        private void abilitacaselladitesto()
        {
            stkmostra.Visibility = Visibility.Collapsed;
            caselladitesto.Width = stkmostra.Width;
            caselladitesto.Visibility = Visibility.Visible;
            string colonna = TipoOldComboRicerca == TipoOldComboRicerca.Standard ? SearchValuePath : SearchMemberPath;
            if (TempItem != null)
            {
                if (lst.SelectedItem != null)
                {
                    // The property is looked up on TempItem's type but read from lst.SelectedItem.
                    // The two normally hold the same object, because OnTempItemChanged copies
                    // TempItem into lst.
                    caselladitesto.Text = TempItem.GetType().GetProperty(colonna).GetValue(lst.SelectedItem, null).ToString();
                    caselladitesto.SelectAll();
                }
            }
            else
            {
                if (SelectedValue == null)
                    caselladitesto.Text = string.Empty;
                else
                {
                    if (lst.SelectedItem == null) // l'item della lista dei risultati può essere nullo anche se quello della combo è impostato per questioni di lentezza (vedi AggiunteModificheOggetti.ShowDialog())
                        caselladitesto.Text = string.Empty;
                    else
                        caselladitesto.Text = lst.SelectedItem.GetType().GetProperty(colonna).GetValue(lst.SelectedItem, null);
                    caselladitesto.SelectAll();
                }
            }
            caselladitesto.Focus();
        }

        /// <summary>
        /// Metodo che gestisce la selezione dell'oggetto ricercato.
        /// Valorizzo le proprietà TempItem, SelectedItem e SelectedValue con gli opportuni valori.
        /// Lancio le segnalazioni di eventi PreviewLostKeyboardFocusEvent e LostFocusEvent.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void caselladitesto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (f3pressed)
            {

                f3pressed = false;
                return;
            }
            // Empty text clears the candidate, the value and the list selection. The code further
            // down then applies the Obbligatorio rule.
            if (caselladitesto.IsNullOrEmpty())
            {
                TempItem = null;
                SelectedValue = null;
                lst.SelectedItem = null;
                lst.SelectedValue = null;
                isfocuson = false;
            }
            else
            {
                if (this.TipoOldComboRicerca == TipoOldComboRicerca.Standard)
                {
                    // In Standard mode the typed text is matched against SearchValuePath through
                    // lst. With a format, "42" and "D5" look up "00042"; without one, "abc" looks
                    // up "ABC". Whatever lst selects, or null, becomes TempItem.
                    if ((object)SearchValuePath != null) //se il SearchValuePath non è null, significa la properietà SourceCollection ) è valorizzata e quindi evito di ripristinare la collezione della lista con la collezione di classe
                    {
                        if (!string.IsNullOrEmpty(FormattazioneRicerca))
                            lst.SelectedValue = formattavaloreintero(caselladitesto.Text);
                        else
                            lst.SelectedValue = caselladitesto.Text.ToString().ToUpper();
                        SetValue(TempItemProperty, lst.SelectedItem);
                    }
                }
                else
                {
                    // Alfabetico mode accepts only the first filtered item, and only when bridator
                    // SearchMemberPath value equals the typed text without regard to case.
                    if (lst.lista.Items.Count == 0)
                        SelectedItem = null;
                    else
                    {
                        if (lst.lista.Items[0].GetType().GetProperty(SearchMemberPath).GetValue(lst.lista.Items[0], null).ToString().ToUpper() == caselladitesto.Text.ToString().ToUpper())
                            SelectedItem = lst.lista.Items[0];
                        else
                            SelectedItem = null;
                    }

                }
                isfocuson = false;
            }
            // A found candidate goes to PreviewLostKeyboardFocus subscribers first. If one sets
            // Handled, the class's Focus() returns the control to editing; otherwise the candidate
            // is committed.
            if (TempItem != null)
            {
                PreviewLostKeyboardFocusEvent(this, e);
                if (e.Handled)
                {
                    Focus();
                }
                else if (SelectedItem != TempItem)
                    SelectedItem = TempItem;
            }
            else
            {
                //se non è stato selezionato nessun valore nell'apposita lista faccio partire la ricerca da input
                if ((object)SearchValuePath != null)
                {

                    string searchValue = caselladitesto.Text.ToString();
                    if (string.IsNullOrEmpty(searchValue))
                    {
                        SelectedItem = null;
                        SelectedValue = null;
                        TempItem = null;
                        // For a required field, Handled on this preview event cancels the focus
                        // change, so the user stays in the text box after the message.
                        if (Obbligatorio)
                        {
                            //Ripulisco la casella di testo perchè il campo è obbligatorio se imposta a spazio o stringhe nulle o vuote
                            MessageBox.Show("Campo Obbligatorio");
                            e.Handled = true;
                            caselladitesto.Focus();
                            return;
                        }
                        PreviewLostKeyboardFocusEvent(this, e);
                        if (e.Handled)
                            Focus();
                    }
                    else
                    {
                        // Non-empty text that matched nothing opens the popup filtered on
                        // SearchMemberPath and hands the text over to the filter box. The text box
                        // is cleared and focus moves to the filter. The handler detaches itself so
                        // that this focus move does not run it again; txtfiltro_LostFocus attaches
                        // it again later.
                        if (lst.SelectedItem == null)
                        {
                            popup.IsOpen = true;
                            lst.SettaFiltro(searchValue, SearchMemberPath);
                            caselladitesto.Text = "";
                            lst.lista.SelectFirst();
                            lst.txtfiltro.Focus();
                            lst.txtfiltro.SelectionStart = lst.txtfiltro.Text.ToString().Length;
                            popupaperto = true;
                            e.Handled = true;
                            caselladitesto.PreviewLostKeyboardFocus -= caselladitesto_PreviewLostKeyboardFocus;
                            return;
                        }
                    }
                }
            }
            // Reached when the text was resolved or cleared without a veto. The panel is redrawn
            // from SelectedItem and LostFocusEvent resets the popup and focus state.
            mostravalori(this, SelectedItem);
            KeyboardFocusChangedEventArgs args = new KeyboardFocusChangedEventArgs(null, 0, null, null);
            args.RoutedEvent = UIElement.LostFocusEvent;
            LostFocusEvent(this, args);
        }

        private void caselladitesto_LostFocus(object sender, RoutedEventArgs e)
        {

        }

        /// <summary>
        /// Double-click commits like Enter, but a veto only returns to editing; the panel is
        /// redrawn and focus moves on in both cases. Double-clicking where no item is under the
        /// pointer keeps the previous candidate, so that candidate is committed again.
        /// </summary>
        private void lst_MouseDoubleClick(object sender, ElementoEventArgs e)
        {
            if (e.Elemento != null)
                TempItem = e.Elemento;
            popup.IsOpen = false;
            KeyboardFocusChangedEventArgs k = new KeyboardFocusChangedEventArgs(null, 0, null, null);
            k.RoutedEvent = UIElement.LostFocusEvent;
            if (TempItem != null)
            {
                PreviewLostKeyboardFocusEvent(this, k);
                if (k.Handled)
                    Focus();
                else
                {
                    if (SelectedItem != TempItem)
                        SelectedItem = TempItem;
                    k.RoutedEvent = UIElement.LostFocusEvent;
                    LostFocusEvent(this, k);
                }
                mostravalori(this, SelectedItem);
                MoveFocus(new TraversalRequest(FocusNavigationDirection.Next));
            }
        }

        private void caselladitesto_TextChanged(object sender, TextChangedEventArgs e)
        {
            Text = caselladitesto.Text.ToString();

        }
        /// <summary>
        /// Any change to the columns assigns the same collection to lst again, so the list picks up
        /// the added or removed columns.
        /// </summary>
        private void Colonne_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            lst.Colonne = Colonne;
        }

        /// <summary>
        /// Worked example: a Standard control resized to 200 gets a 176-wide text box and panel,
        /// and a non-edited candidate is redrawn at that width. A width below the minimum sets
        /// Width to the minimum, which starts another layout pass.
        /// </summary>
        protected override void OnRenderSizeChanged(SizeChangedInfo sizeInfo)
        {
            //impostiamo una dimensione minima in larghezza per evitare che calcoli la larghezza con dei parametri negativi che potrebbero portare alla crashata della user control
            if (sizeInfo.NewSize.Width < (TipoOldComboRicerca == TipoOldComboRicerca.Standard ? 24 : 46))
                this.Width = TipoOldComboRicerca == TipoOldComboRicerca.Standard ? 24 : 46;
            else
            {
                //ricalcolo le larghezze delle colonne proporzionalmente alla nuova grandezza di larghezza della user control
                caselladitesto.Width = (sizeInfo.NewSize.Width - (TipoOldComboRicerca == TipoOldComboRicerca.Standard ? 24 : 46));
                stkmostra.Width = caselladitesto.Width;

                //attraverso questo metodo aggiorno la larghezza dello stack di mostra facendo un refresh di dati con le nuove misure aggiornate
                if (TempItem != null && !isfocuson)
                    mostravalori(this, TempItem);

            }
        }
        protected override void OnRender(DrawingContext drawingContext)
        {
            // PlacementTarget changes only on renders that happen while the popup is open; until
            // then it is the control itself, as set in the constructor.
            base.OnRender(drawingContext);
            //impedisce che la posizione del popup venga calcolata all'interno di quella della window e quindi per cui
            if (popup.IsOpen)
                popup.PlacementTarget = caselladitesto;
        }

        /// <summary>
        /// Hides UIElement.Focus. It does not move keyboard focus itself; it raises GotFocusEvent,
        /// and OldComboRicerca_GotFocus then focuses the text box through abilitacaselladitesto. It
        /// always returns true.
        /// </summary>
        public new bool Focus()
        {
            GotFocusEvent(this, new RoutedEventArgs());
            return true;
        }

        /// <summary>
        /// Turns a value into a formatted integer key, or null. For example, "42" with format "D5"
        /// gives "00042". Both "0" and "abc" give null, because a failed parse leaves 0.
        /// </summary>
        private string formattavaloreintero(object value)
        {
            if (value == null)
                return null;
            int i;
            int.TryParse(value.ToString(), out i);
            if (i == 0)
                return null;
            else
                return i.ToString(FormattazioneRicerca);
        }

        /// <summary>
        /// Creates a new element using the first generic type argument of the ItemsSource object's
        /// own type, through its parameterless constructor. Any typed text is copied into that
        /// element's SearchMemberPath property. The element is then handed to NuovoElemento
        /// subscribers; nothing here adds it to ItemsSource. Derived controls can override this.
        /// </summary>
        protected virtual void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            ElementoEventArgs _e = new ElementoEventArgs();
            Type tipo = ItemsSource.GetType().GetGenericArguments().First();
            object o = Activator.CreateInstance(tipo);
            if (!caselladitesto.IsNullOrEmpty())
                o.GetType().GetProperty(SearchMemberPath).SetValue(o, caselladitesto.Text.ToString(), null);
            _e.Elemento = o;
            NuovoElementoEvent(this, _e);
        }


    }
}
