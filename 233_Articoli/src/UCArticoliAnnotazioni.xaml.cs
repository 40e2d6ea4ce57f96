/*
 * Notes tab for an article. It uses the shared ArticoliVVM as DataContext, reports its height to
 * the model on load, focuses the notes box, and leaves through EsciPageGestione.
 */
using Articoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Articoli;

/// <summary>
/// Interaction logic for UCArticoliAnnotazioni.xaml
/// </summary>
public partial class UCArticoliAnnotazioni : UserControl
{
    ArticoliVVM? model = null;

    /// <summary>
    /// This constructor skips InitializeComponent and leaves model null.
    /// </summary>
    public UCArticoliAnnotazioni()
    {
    }

    public UCArticoliAnnotazioni(ArticoliVVM model)
    {
        InitializeComponent();

        if (model != null) this.model = model;
        this.DataContext = this.model;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        //Gestione pannello
        model.AltezzaPannello = this.Height;

        txtNote.Focus();
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        model.EsciPageGestione();
    }
}
