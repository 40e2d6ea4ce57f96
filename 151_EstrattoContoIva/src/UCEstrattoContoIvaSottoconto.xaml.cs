/*
 * Counterpart filter panel for general ledger accounts (type G). It shares the view model as
 * DataContext, registers as UCECSO and focuses its combo on load.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using LibreriaContabilita.Model;
using EstrattoContoIva.VVModel;

namespace EstrattoContoIva;

/// <summary>
/// Logica di interazione per ucestrattocontoivasottoconto.xaml
/// </summary>
public partial class UCEstrattoContoIvaSottoconto : UserControl
{
    public UCEstrattoContoIvaSottoconto(EstrattoContoIvaVVM model)
    {
        InitializeComponent();

        this.model = model;
        DataContext = model;
        model.UCECSO = this;
    }

    private EstrattoContoIvaVVM model = null;

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        cmbContropartitaConto.Focus();
    }
}
