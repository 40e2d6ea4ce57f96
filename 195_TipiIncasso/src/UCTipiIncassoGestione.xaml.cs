/*
 * Editing screen for one payment type, bound to the shared view model. On load it shows or hides
 * the ledger-print checkbox and the sub-account combo according to the user's module and whether
 * the accounting or warehouse module is active, then puts focus on the description. Its buttons
 * either go back to the list or start a merge of other types into the current one.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using TipiIncasso.VVModel;

namespace TipiIncasso;

/// <summary>
/// Logica di interazione per UCTipiIncassoGestione.xaml
/// </summary>
public partial class UCTipiIncassoGestione : UserControl
{
    public UCTipiIncassoGestione()
    {
    }

    #region Variabili Locali
    TipiIncassoVVM model = null;
    #endregion

    #region Inizializzazioni
    public UCTipiIncassoGestione(TipiIncassoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = this.model;
    }
    #endregion
    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {

        // The activation check can give true, false or null; for accounting users true shows the
        // checkbox, false hides it, and null shows it but makes it unfocusable.
        bool? mycontrollo = Varie.controlloattivazionemodulo((int)Attivazione.Contabilita);

        if (InfoGlobali.ModuloUtente == (int)TipoModuloUtente.Contabilita)
        {
            if (mycontrollo == true)
                this.chbStampalul.Visibility = Visibility.Visible;
            else
                if (mycontrollo == false)
                    this.chbStampalul.Visibility = Visibility.Hidden;
                else
                {
                    this.chbStampalul.Visibility = Visibility.Visible;
                    this.chbStampalul.Focusable = false;
                }
        }
        else
            this.chbStampalul.Visibility = Visibility.Hidden;



        ////CONTROLLO se attivo magazino
        bool? controlloMag = Varie.controlloattivazionemodulo((int)Attivazione.Magazzino);

        if ((InfoGlobali.ModuloUtente == (int)TipoModuloUtente.Magazzino) || (InfoGlobali.ModuloUtente == (int)TipoModuloUtente.GestioneComune) || InfoGlobali.ModuloUtente == (int)TipoModuloUtente.ContabilitaMagazzino)
        {
            // Here a null warehouse check counts as inactive: only true shows the combo, and
            // anything else hides both the combo and its label.
            mycontrollo = true;

            if (controlloMag == false || controlloMag == null)
                mycontrollo = false;

            if (mycontrollo == true)
            {
                this.cmbsottoconto.Visibility = Visibility.Visible;
            }
            else
                if (mycontrollo == false)
            {
                this.cmbsottoconto.Visibility = Visibility.Hidden;
                this.lblsottoconto.Visibility = Visibility.Hidden;
            }
            else
            {
                this.cmbsottoconto.Visibility = Visibility.Visible;
                this.cmbsottoconto.Focusable = false;
            }
        }
        else
        {
            this.cmbsottoconto.Visibility = Visibility.Hidden;
            this.lblsottoconto.Visibility = Visibility.Hidden;
        }

        

            this.txtDescrizione.Focus();
    }


    #region Gestione pulsanti dx

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        model.EsciPageGestione();
    }

    private void btnAccorpa_Click(object sender, RoutedEventArgs e)
    {
        // Id 0 marks a record not saved yet, which has nothing to merge into, so the click is
        // ignored.
        if (model.ItemCorrente.Id == 0)
            return;
        model.Accorpa();
    }

    #endregion

}
