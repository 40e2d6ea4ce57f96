/*
 * Searchable list control: a WPF list whose GridView columns and search-field combo are both built
 * from the Colonne collection, with a text box that filters the items. Items reach the inner list
 * through the ItemsSource dependency property, whose coercion also builds the columns and stores
 * the default collection view in ListaView. Typing, toggling the contains check box or changing
 * the search field each reapply a filter predicate that reads the chosen property by reflection
 * and compares it as text. SelectedItem and SelectedValue are kept in step with the inner list,
 * and Enter and double-click on the list are re-raised as ElementoEventArgs events.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Data;
using System.Windows.Input;
using System.Reflection;
using System.Windows;

namespace Controlli
{
    /// <summary>
    /// Interaction logic for ListViewRicerca.xaml
    /// </summary>
    public partial class ListViewRicerca : UserControl, INotifyPropertyChanged, ICloneable
    {
        #region membri

        /// <summary>
        /// Backing delegates for the three custom events below; they are invoked directly when the
        /// list raises Enter or a double-click.
        /// </summary>
        private EventHandler<ElementoEventArgs> EnterDownEvent;
        private EventHandler<ElementoEventArgs> SelectionChangedEvent;
        private EventHandler<ElementoEventArgs> MouseDoubleClickEvent;
        private string camporicercadefault;
        /// <summary>
        /// Default collection view of the source data; filtralista and Filter install their
        /// predicate here, so it stays null until an ItemsSource has been coerced.
        /// </summary>
        public ICollectionView ListaView;

        /// <summary>
        /// Starts with an empty handler, so PropertyChanged is not null even before anyone
        /// subscribes.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = (a,b)=>{};
        #endregion

        #region dependency properties
        public static readonly DependencyProperty ItemsSourceProperty =
        DependencyProperty.Register("ItemsSource", typeof(IEnumerable), typeof(ListViewRicerca),
        new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, OnItemsSourceChanged, CoerceItemsSource));

        public IEnumerable ItemsSource
        {
            get { return (IEnumerable)GetValue(ItemsSourceProperty); }
            set { SetValue(ItemsSourceProperty, value); }
        }

        private static void OnItemsSourceChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var lv = d as ListViewRicerca;
            ((ItemsControl)lv.lista).ItemsSource = lv.ItemsSource;
        }
        /// <summary>
        /// Runs before the value is stored: it hands the collection to the inner list, builds the
        /// columns if Colonne already has entries, and picks the view to filter, then returns the
        /// list's ItemsSource as the stored value.
        /// </summary>
        private static object CoerceItemsSource(DependencyObject d, object value)
        {
            var lv = d as ListViewRicerca;
            // A null source empties the inner list's own Items instead of assigning it.
            if (value == null)
                ((ItemsControl)lv.lista).Items.Clear();
            else
            {
                ((ItemsControl)lv.lista).ItemsSource = (IEnumerable)value;
            }
            if (lv.Colonne != null && lv.Colonne.Count>0)
                lv.settaLista();
            // When an ICollectionView is passed in, bridator SourceCollection's default view is
            // filtered, not the view object itself.
            if (((ItemsControl)lv.lista).ItemsSource is ICollectionView)
            {
                var cv = ((ItemsControl)lv.lista).ItemsSource as ICollectionView;
                lv.ListaView = CollectionViewSource.GetDefaultView(cv.SourceCollection);
            }
            else
            {
                lv.ListaView = CollectionViewSource.GetDefaultView(((ItemsControl)lv.lista).ItemsSource);
            }
            // The stored value is whatever the inner list ended up with, which matches the
            // incoming value in both branches.
            return ((ItemsControl)lv.lista).ItemsSource;
        }

        public object SelectedItem
        {
            get { return (object)GetValue(SelectedItemProperty); }
            set { SetValue(SelectedItemProperty, value); }

        }
        public static readonly DependencyProperty SelectedItemProperty =
        DependencyProperty.Register("SelectedItem", typeof(object), typeof(ListViewRicerca),
        new FrameworkPropertyMetadata((object)null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, OnSelectedItemChanged, CoerceSelectedItem));

        /// <summary>
        /// Called after coercion has already pushed the value into the inner list, so this
        /// assignment repeats the coerced value.
        /// </summary>
        private static void OnSelectedItemChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            ListViewRicerca lv = d as ListViewRicerca;

            ((Selector)lv.lista).SelectedItem = lv.SelectedItem;
        }
        /// <summary>
        /// The inner Selector decides which value is kept. A value that is not among bridator items
        /// comes back as whatever the list actually selected.
        /// </summary>
        private static object CoerceSelectedItem(DependencyObject d, object value)
        {
            ListViewRicerca lv = d as ListViewRicerca;
            ((Selector)lv.lista).SelectedItem = value;
            return ((Selector)lv.lista).SelectedItem;
        }




        public object SelectedValue
        {
            get { return (object)GetValue(SelectedValueProperty); }
            set { SetValue(SelectedValueProperty, value); }

        }
        public static readonly DependencyProperty SelectedValueProperty =
        DependencyProperty.Register("SelectedValue", typeof(object), typeof(ListViewRicerca),
        new FrameworkPropertyMetadata((object)null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, OnSelectedValueChanged, CoerceSelectedValue));

        private static void OnSelectedValueChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var lv = d as ListViewRicerca;

            ((Selector)lv.lista).SelectedValue = lv.SelectedValue;

        }
        /// <summary>
        /// With no SelectedValuePath set, any incoming value is coerced to null and the inner list
        /// is left untouched.
        /// </summary>
        private static object CoerceSelectedValue(DependencyObject d, object value)
        {
            var lv = d as ListViewRicerca;
            if (lv.SelectedValuePath == null)
                return null;
            try
            {
                ((Selector)lv.lista).SelectedValue = value;
            }
            catch (System.FormatException)
            {
                ((Selector)lv.lista).SelectedItem = null;
            }
            finally
            {
                // Runs after either outcome, so the control's SelectedItem always matches the item
                // the inner list selected for this value.
                lv.SetValue(SelectedItemProperty, ((Selector)lv.lista).SelectedItem);
            }

            return ((Selector)lv.lista).SelectedValue;
        }

        #endregion



        #region events
        /// <summary>
        /// Custom event with explicit accessors; only lista_KeyDown raises it, when Enter is
        /// pressed on the list.
        /// </summary>
        public event EventHandler<ElementoEventArgs> EnterDown
        {
            add { EnterDownEvent += value; }
            remove { EnterDownEvent -= value; }
        }
        public event EventHandler<ElementoEventArgs> SelectionChanged
        {
            add { SelectionChangedEvent += value; }
            remove { SelectionChangedEvent -= value; }
        }
        /// <summary>
        /// Declared with the same name as the inherited routed double-click event, so code working
        /// through this type subscribes to this ElementoEventArgs event instead.
        /// </summary>
        public event EventHandler<ElementoEventArgs> MouseDoubleClick
        {
            add { MouseDoubleClickEvent += value; }
            remove { MouseDoubleClickEvent -= value; }
        }
        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        #region properties
        public bool? IsSynchronizedWithCurrentItem
        {
            get
            {
                return lista.IsSynchronizedWithCurrentItem;
            }
            set
            {
                lista.IsSynchronizedWithCurrentItem = value;
            }
        }

        /// <summary>
        /// Names the column property that the search combo preselects; if the combo is not filled
        /// yet, settaLista applies the stored value when it builds the combo.
        /// </summary>
        public string CampoRicercaDefault
        {
            get
            {
                return camporicercadefault;
            }
            set
            {
                camporicercadefault = value;

                if (cmbricerca.ItemsSource != null)
                {
                    ObservableCollection<ElementoCombo> o = cmbricerca.ItemsSource as ObservableCollection<ElementoCombo>;
                    // FirstOrDefault gives null when no column has this NomeProperty, which leaves
                    // the combo with no selection and filtering inactive.
                    cmbricerca.SelectedItem = o.FirstOrDefault(x => x.NomeProperty == value);
                }
            }
        }

        public string SelectedValuePath
        {
            get
            {
                return lista.SelectedValuePath;
            }
            set
            {
                try
                {
                    lista.SelectedValuePath = value;
                }
                catch (System.FormatException)
                {
                    lista.SelectedItem = null;
                }
            }
        }

        private bool isincombo = false;
        /// <summary>
        /// Setting it to true detaches the column-change, Tab-key and selection-sync handlers and
        /// caps the list height at 150; setting it back to false reattaches nothing.
        /// </summary>
        internal bool IsInCombo
        {
            get
            {
                return isincombo;
            }
            set
            {
                isincombo = value;
                if (value)
                {
                    colonne.CollectionChanged -= Colonne_CollectionChanged;
                    lista.MaxHeight = 150;
                    this.txtfiltro.KeyDown -= txtfiltro_KeyDown;
                    this.lista.SelectionChanged -= lista_SelectionChanged;
                }
            }
        }
        private ObservableCollection<Colonna> colonne;
        public ObservableCollection<Colonna> Colonne
        {
            get
            {
                return colonne;
            }
            set
            {
                colonne = value;
            }
        }

        private Key ultimotasto;

        private string filtro;
        /// <summary>
        /// Only stores the text and raises PropertyChanged; the visible filtering is driven by the
        /// text box, which SettaFiltro updates separately.
        /// </summary>
        public string Filtro
        {
            get
            {
                return filtro;
            }
            set
            {
                filtro = value;

                OnPropertyChanged("Filtro");
            }
        }

        /// <summary>
        /// Lets callers supply their own predicate; it is overwritten by the search predicate the
        /// next time filtralista runs.
        /// </summary>
        public Predicate<object> Filter
        {
            get
            {
                return ListaView.Filter;
            }
            set
            {
                if (ListaView != null)
                    ListaView.Filter = value;
            }
        }




        #endregion

        /// <summary>
        /// Registers the handlers that drive filtering and selection; Dispose removes the same set.
        /// </summary>
        public ListViewRicerca()
        {
            InitializeComponent();
            Colonne = new ObservableCollection<Colonna>();
            Colonne.CollectionChanged += Colonne_CollectionChanged;
            if (!string.IsNullOrEmpty(txtfiltro.Text.ToString()))
                ListaView.Filter = new Predicate<object>(ListaViewFiltro);
            this.txtfiltro.TextChanged += txtfiltro_TextChanged;
            chkcontiene.IsChecked = true;
            this.chkcontiene.Click += chkcontiene_Click;
            this.cmbricerca.SelectionChanged += cmbricerca_SelectionChanged;
            this.MouseDoubleClick += ListViewRicerca_MouseDoubleClick;
            // Attaching empty handlers to the custom events keeps their delegates non-null, so
            // lista_KeyDown and lista_MouseDoubleClick can invoke them without a check.
            this.EnterDown += ListViewRicerca_EnterDown;
            this.txtfiltro.KeyDown += txtfiltro_KeyDown;
            this.lista.SelectionChanged += lista_SelectionChanged;
            this.DataContextChanged += ListViewRicerca_DataContextChanged;
        }

        /// <summary>
        /// Takes the binding declared on the control's SelectedItem and SelectedValue, clears every
        /// binding on the inner list, and binds the list again from the parent binding, so the list
        /// follows the new data context.
        /// </summary>
        private void ListViewRicerca_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            ListViewRicerca ric = (ListViewRicerca)sender;

            // Read before ClearAllBindings, which affects only the inner list and not this
            // control.
            var selectedItemBinding = ric.GetBindingExpression(ListViewRicerca.SelectedItemProperty);
            BindingOperations.ClearAllBindings(ric.lista);

            Binding lBinding = new Binding();

            if (selectedItemBinding != null)
            {
                lBinding.Source = DataContext;

                lBinding.Path = selectedItemBinding.ParentBinding.Path;
                lBinding.Mode = BindingMode.TwoWay;
                lBinding.ValidatesOnDataErrors = true;
                lBinding.ValidatesOnExceptions = false;
                lBinding.NotifyOnValidationError = true;
                lBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                lBinding = selectedItemBinding.ParentBinding;

                ric.lista.SetBinding(ListViewRicerca.SelectedItemProperty, lBinding);
            }
            selectedItemBinding = ric.GetBindingExpression(ListViewRicerca.SelectedValueProperty);
            if (selectedItemBinding != null)
            {
                lBinding.Source = DataContext;

                lBinding.Path = selectedItemBinding.ParentBinding.Path;
                lBinding.Mode = BindingMode.TwoWay;
                lBinding.ValidatesOnDataErrors = true;
                lBinding.ValidatesOnExceptions = false;
                lBinding.NotifyOnValidationError = true;
                lBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                lBinding = selectedItemBinding.ParentBinding;

                ric.lista.SetBinding(ListViewRicerca.SelectedItemProperty, lBinding);
            }
        }

        /// <summary>
        /// Tab in the search box moves keyboard focus straight into the list.
        /// </summary>
        private void txtfiltro_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Tab)
                this.lista.Focus();
        }
        /// <summary>
        /// Hides the inherited Focus so that focusing the control puts the caret in the search box.
        /// </summary>
        public bool Focus()
        {
            return this.txtfiltro.Focus();
        }
        void ListViewRicerca_EnterDown(object sender, ElementoEventArgs e)
        {

        }


        void ListViewRicerca_MouseDoubleClick(object sender, ElementoEventArgs e)
        {
        }

        void cmbricerca_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            filtralista();
        }

        void chkcontiene_Click(object sender, RoutedEventArgs e)
        {
            filtralista();
        }

        void txtfiltro_TextChanged(object sender, TextChangedEventArgs e)
        {
            filtralista();
        }

        /// <summary>
        /// Filter predicate: reads the property chosen in the combo from the item and keeps the
        /// item when its text matches the search box, ignoring case. With "Contains" unchecked and
        /// search text "ros", a value "Rossi" gives "ROSSI".StartsWith("ROS"), so the item is kept.
        /// </summary>
        private bool ListaViewFiltro(object item)
        {
            bool valore = false;
            if (cmbricerca.SelectedValue == null)
                return false;
            string[] campi = null;
            PropertyInfo model = null;
            // A dotted name such as "Cliente.Nome" is followed one property at a time through the
            // item's values.
            campi = cmbricerca.SelectedValue.ToString().Split('.');

            if (campi.Length > 1)
            {
                Type tipoitem = null;
                for (int j = 0; j < campi.Length; j++)
                {
                    // A null value partway along the path stops the walk, and the null then fails
                    // the item below.
                    if (item == null)
                        break;
                    if (j == 0)
                    {
                        foreach (PropertyInfo t in item.GetType().GetProperties())
                        {
                            if (t.Name == campi[0])
                            {
                                tipoitem = t.PropertyType;
                                model = t;
                                item = model.GetValue(item, null);
                                break;
                            }

                        }
                    }
                    else
                    {
                        // Later segments are looked up on the declared type of the previous
                        // property, not on the runtime type of the value.
                        foreach (PropertyInfo t in tipoitem.GetProperties())
                        {
                            if (t.Name == campi[j])
                            {
                                tipoitem = t.PropertyType;
                                model = t;
                                item = model.GetValue(item, null);
                                break;
                            }
                        }

                    }

                }
            }
            else
            {
                // A plain name is looked up directly on the runtime type of the item.
                model = item.GetType().GetProperty(cmbricerca.SelectedValue.ToString());
                item = model.GetValue(item, null);
            }

            // Empty search text matches every non-null value, since Contains("") and
            // StartsWith("") are both true; items whose value is null are always excluded.
            if (item != null)
            {
                if (chkcontiene.IsChecked == true)
                    valore = item.ToString().ToUpper().Contains(this.txtfiltro.Text.ToString().ToUpper());
                else
                    valore = item.ToString().ToUpper().StartsWith(this.txtfiltro.Text.ToString().ToUpper());
            }
            else
                valore = false;

            return valore;
        }

        /// <summary>
        /// Needs a source, a chosen search field and a view; if any is missing it does nothing and
        /// the current filter stays. Assigning Filter makes the view refresh, so a new predicate is
        /// set on every call.
        /// </summary>
        private void filtralista()
        {
            if (!(lista.ItemsSource != null && cmbricerca.SelectedValue != null && ListaView != null)) return;
            ListaView.Filter = new Predicate<object>(ListaViewFiltro);
        }
        /// <summary>
        /// Column changes rebuild the layout only once a source exists; before that, ItemsSource
        /// coercion builds it.
        /// </summary>
        void Colonne_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            if (ItemsSource != null)
                settaLista();
        }
        /// <summary>
        /// Set after the first successful build, so later changes to Colonne or ItemsSource do not
        /// rebuild the columns or the combo.
        /// </summary>
        private bool listadisegnata = false;
        /// <summary>
        /// Builds a GridView column and a matching search-combo entry for each Colonna, in
        /// collection order. Each cell is a wrapping TextBlock bound to NomeProperty.
        /// </summary>
        private void settaLista()
        {
            if (listadisegnata)
                return;
            GridView gv = new GridView();
            cmbricerca.ItemsSource = null;
            ObservableCollection<ElementoCombo> comb = new ObservableCollection<ElementoCombo>();
            foreach (var c in Colonne)
            {
                GridViewColumn col = new GridViewColumn();
                comb.Add(new ElementoCombo { Descrizione = c.Descrizione, NomeProperty = c.NomeProperty });
                // An empty Descrizione falls back to the property name as the header.
                col.Header = string.IsNullOrEmpty(c.Descrizione) ? c.NomeProperty : c.Descrizione;
                col.NomeProperty = c.NomeProperty;
                col.Width = c.Width;
                gv.Columns.Add(col);

                DataTemplate cell = new DataTemplate();
                FrameworkElementFactory fac = new FrameworkElementFactory(typeof(System.Windows.Controls.TextBlock));
                cell.VisualTree = fac;
                Binding bind = new Binding(c.NomeProperty);

                // The property type is found by reflection on the first generic argument of the
                // source's type, so the source must be a generic collection for this lookup.
                if (lista.ItemsSource != null)
                {
                    string[] nomeCampo = c.NomeProperty.Split('.');
                    PropertyInfo nomepropriocampo = null;

                    if (nomeCampo.Length > 1)
                    {
                        Type tipo = null;
                        for (int j = 0; j < nomeCampo.Length; j++)
                        {
                            if (j == 0)
                            {
                                foreach (PropertyInfo t in lista.ItemsSource.GetType().GetGenericArguments().First().GetProperties())
                                {
                                    if (t.Name == nomeCampo[0])
                                    {
                                        tipo = t.PropertyType;
                                        nomepropriocampo = t;
                                        break;
                                    }

                                }
                            }
                            else
                            {
                                foreach (PropertyInfo t in tipo.GetProperties())
                                {
                                    if (t.Name == nomeCampo[j])
                                    {
                                        tipo = t.PropertyType;
                                        nomepropriocampo = t;
                                        break;
                                    }
                                }

                            }

                        }
                    }
                    else
                    {
                        if (lista.ItemsSource is ICollectionView)
                        {
                            ICollectionView ilist = lista.ItemsSource as ICollectionView;
                            if (ilist != null)
                                nomepropriocampo = ilist.SourceCollection.GetType().GetGenericArguments().First().GetProperty(c.NomeProperty);
                        }
                        else
                            nomepropriocampo = lista.ItemsSource.GetType().GetGenericArguments().First().GetProperty(c.NomeProperty);
                    }

                    // The type is only used to choose a display format: DateTime and DateTime?
                    // cells are shown as "dd/MM/yyyy".
                    Type tip = nomepropriocampo.PropertyType;




                    if (tip == typeof(DateTime) || tip == typeof(DateTime?))
                    {
                        bind.StringFormat = "dd/MM/yyyy";
                    }

                }
                fac.SetBinding(System.Windows.Controls.TextBlock.TextProperty, bind);
                fac.SetValue(System.Windows.Controls.TextBlock.TextWrappingProperty, TextWrapping.Wrap);

                col.CellTemplate = cell;
                lista.MouseDoubleClick += new MouseButtonEventHandler(lista_MouseDoubleClick);
                lista.KeyDown += new KeyEventHandler(lista_KeyDown);


            }
            lista.View = gv;
            // The combo shows Descrizione and yields NomeProperty as its SelectedValue, which is
            // what ListaViewFiltro reads as the property path.
            cmbricerca.ItemsSource = comb;
            cmbricerca.DisplayMemberPath = "Descrizione";
            cmbricerca.SelectedValuePath = "NomeProperty";
            cmbricerca.SelectedItem = comb.FirstOrDefault(x => x.NomeProperty == CampoRicercaDefault);
            if (IsInCombo)
                lista.MaxHeight = 150;
            listadisegnata = true;
        }

        /// <summary>
        /// Re-raises Enter on the list as EnterDown, carrying the currently selected item.
        /// </summary>
        private void lista_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter || e.Key == Key.Return)
                EnterDownEvent(sender, new ElementoEventArgs { Elemento = lista.SelectedItem });
        }
        private void lista_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Marking the routed event handled stops the double-click from bubbling further once
            // it has been re-raised as the custom event.
            e.Handled = true;
            MouseDoubleClickEvent(sender, new ElementoEventArgs { Elemento = lista.SelectedItem });
        }
        /// <summary>
        /// Pushes the list selection into the SelectedItem dependency property, which runs its
        /// coercion and updates any binding on it.
        /// </summary>
        private void lista_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            this.SelectedItem = this.lista.SelectedItem;
        }

        public void ScrollIntoView(object item)
        {
            lista.ScrollIntoView(item);
        }

        /// <summary>
        /// Applies a search from code: it turns on "contains" matching, writes the text, and
        /// chooses the search field. An empty property name picks the first combo item, so the
        /// combo must already hold at least one entry.
        /// </summary>
        public void SettaFiltro(string filtro, string nomeproperty)
        {
            this.chkcontiene.IsChecked = true;
            this.Filtro = filtro;
            this.txtfiltro.Text = filtro;
            if (nomeproperty == string.Empty)
            {
                this.cmbricerca.SelectedItem = this.cmbricerca.Items[0];
            }
            else
            {
                // When several entries share the name, the last match stays selected; with no
                // match, the previous field is kept.
                foreach (ElementoCombo el in this.cmbricerca.Items)
                {
                    if (el.NomeProperty == nomeproperty)
                    {
                        this.cmbricerca.SelectedItem = el;
                    }
                }
            }
            filtralista();
        }

        #region ICloneable Members

        /// <summary>
        /// Shallow copy: the clone shares the same inner controls, collections and event delegates
        /// as the original.
        /// </summary>
        public object Clone()
        {
            return this.MemberwiseClone();
        }

        #endregion

        protected override void OnRenderSizeChanged(SizeChangedInfo sizeInfo)
        {
            // The inner list and its panel take the control's height minus 34 units, leaving that
            // space to the rest of the layout.
            lista.Height = this.Height - 34;
            stklistview.Height= this.Height - 34;
        }

        /// <summary>
        /// Removes the handlers the constructor attached, clears this control's bindings, and
        /// empties the list through a null ItemsSource.
        /// </summary>
        public void Dispose()
        {
            Colonne.CollectionChanged -= Colonne_CollectionChanged;
            txtfiltro.TextChanged -= txtfiltro_TextChanged;
            chkcontiene.Click -= chkcontiene_Click;
            cmbricerca.SelectionChanged -= cmbricerca_SelectionChanged;
            this.MouseDoubleClick -= ListViewRicerca_MouseDoubleClick;
            this.EnterDown -= ListViewRicerca_EnterDown;
            this.txtfiltro.KeyDown -= txtfiltro_KeyDown;
            this.lista.SelectionChanged -= lista_SelectionChanged;
            this.DataContextChanged -= ListViewRicerca_DataContextChanged;
            BindingOperations.ClearAllBindings(this);
            this.ItemsSource = null;
            lista.Items.Clear();
        }
    }
}
