/*
 * Binds the main charge-point control to the shared view-model and adapts its layout to the
 * screen. It hides the charge-card row when the current resource does not use charge cards. A
 * label click sends the "Sezionale" command to the cash register through the model. On unload it
 * releases the table lock held on the current charge card. A helper maps a point inside a ListBox
 * to the data item under it.
 */
using GestionePuntiAddebito.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebito.xaml
/// </summary>
public partial class UCGestionePuntiAddebito : UserControl
{
    GestionePuntiAddebitoVVM model = null;

    public UCGestionePuntiAddebito()
    {
        InitializeComponent();
    }

    public UCGestionePuntiAddebito(GestionePuntiAddebitoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
        //Impostazioni pagina in base al monitor
        Libreria.InfoPage.ImpostaDimensioniSchermo(this);
        // GetValueOrDefault turns a null setting into false, so the row is hidden unless the flag
        // is explicitly true.
        if (!this.model.ParametriGestioneCorrente.RisorsaCorrente.swCartaAddebito.GetValueOrDefault())
            this.RigaCartaAddebito.Height = new GridLength(0);
    }
    private void ListBox_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
    {
    }

    private void ListBox_Drop(object sender, DragEventArgs e)
    {
    }

    /// <summary>
    /// Hit-tests the point, then climbs the visual tree until an element maps to a list item. It
    /// returns null if nothing is hit or if the climb reaches the ListBox itself without finding an
    /// item container.
    /// </summary>
    private static object GetObjectDataFromPoint(ListBox source, Point point)
    {
        UIElement element = source.InputHitTest(point) as UIElement;
        if (element != null)
        {
            object data = DependencyProperty.UnsetValue;
            while (data == DependencyProperty.UnsetValue)
            {
                // Walk up the element tree to the list control.
                data = source.ItemContainerGenerator.ItemFromContainer(element);

                if (data == DependencyProperty.UnsetValue)
                    element = VisualTreeHelper.GetParent(element) as UIElement;

                if (element == source)
                    return null;
            }

            if (data != DependencyProperty.UnsetValue)
                return data;
        }
        return null;
    }  
    #region Driver Fiscale
    private void Label_MouseDown(object sender, MouseButtonEventArgs e)
    {
        model.RegistratoreCassa("Sezionale");
    }
    #endregion

    /// <summary>
    /// Only a card with a non-zero Id is unlocked; a null card or an Id of 0 means no lock was
    /// taken on "carteaddebito".
    /// </summary>
    private void UserControl_Unloaded(object sender, RoutedEventArgs e)
    {
        //sblocco  carta
        if (model.ParametriGestioneCorrente.CartaAddebito != null && model.ParametriGestioneCorrente.CartaAddebito.Id != 0)
            Lock.UnLockTable("carteaddebito", model.ParametriGestioneCorrente.CartaAddebito.Id);
    }
}
