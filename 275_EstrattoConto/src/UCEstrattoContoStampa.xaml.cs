/*
 * WPF control that binds to an EstrattoContoVVM, registers itself on the model as UCECS, and
 * passes button clicks and focus-loss events to model methods.
 */
using EstrattoConto.VVModel;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;

namespace EstrattoConto
{

  public partial class UCEstrattoContoStampa : UserControl
  {

  // Classi
		EstrattoContoVVM model = null;
  // Cast
    public UCEstrattoContoStampa()
		{
		}
    public UCEstrattoContoStampa(EstrattoContoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.UCECS = this;
        }
  // Gestione controllo
    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
      // The Excel print button appears only in debug mode or for one licence value; Hidden still
      // keeps its layout space.
      if (Libreria.InfoGlobali.ModalitaDebug || Libreria.InfoGlobali.LicenzaUso == "723") btnExcelStampa.Visibility = Visibility.Visible;
      else
      btnExcelStampa.Visibility = Visibility.Hidden;

      txtEsercizio.Focus();
		}
    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
      model.Esci();
    }

    private void btnStampa_Click(object sender, RoutedEventArgs e)
    {
      model.Stampa();
    }

    private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
    {
      model.StampaDx();
    }

    private void btnExcelStampa_Click(object sender, RoutedEventArgs e)
    {
      model.ExcelStampa();
    }

    private void txtEsercizio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
    {
      // Holding Ctrl while leaving the field skips the check, so focus can move without it
      // running.
      if (Keyboard.Modifiers == ModifierKeys.Control) return;
      // swEsercizio is true only while SceltaAttivita runs and is reset right after.
      model.swEsercizio = true;
      model.SceltaAttivita();
      model.swEsercizio = false;
    }
    private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
    {
      if (Keyboard.Modifiers == ModifierKeys.Control) return;
      // When ctrCantiere returns false, marking the event handled cancels the focus change and
      // keeps focus on the combo.
      if (!model.ctrCantiere(model.IdAppaltoCommessa, model.IdCantiere)) e.Handled = true;
    }
  }
}
