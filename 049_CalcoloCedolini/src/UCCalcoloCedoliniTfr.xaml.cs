/*
 * Chooses the TFR detail view for the current payslip and places it in grigliascroll. When the
 * payslip has DatiTfr with advances or payments on account, it works out
 * ProspettoTFRCorrente.TfrNetto and shows the advance view; otherwise it shows the detail view.
 * All three views share the same view model.
 */
using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.VVModel;
using Libreria;

namespace CalcoloCedolini
{
    /// <summary>
    /// Logica di interazione per UCCalcoloCedoliniTfr.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniTfr : UserControl
    {
        CalcoloCedoliniVVM model;
        public UCCalcoloCedoliniTfr(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            
            UserControl uc;
            // The advance view is used only when DatiTfr exists and Anticipazioni and Acconti are
            // not both null or zero.
            if (this.model.CedolinoCorrente.DatiTfr != null && !(this.model.CedolinoCorrente.DatiTfr.Anticipazioni.IsNullOrZero() && this.model.CedolinoCorrente.DatiTfr.Acconti.IsNullOrZero()))
            {
                // Anticipazioni is combined with Acconti by AggiungiValore, and ImpostaCorrente is
                // subtracted when set; if the combination is 1000 and the tax is 230, TfrNetto is
                // 770.
                this.model.ProspettoTFRCorrente.TfrNetto = this.model.CedolinoCorrente.DatiTfr.Anticipazioni.AggiungiValore(this.model.CedolinoCorrente.DatiTfr.Acconti);
                if (!this.model.ProspettoTFRCorrente.ImpostaCorrente.IsNullOrZero())
                    this.model.ProspettoTFRCorrente.TfrNetto = this.model.ProspettoTFRCorrente.TfrNetto - this.model.ProspettoTFRCorrente.ImpostaCorrente;
                uc = new UCCalcoloCedoliniTfrAnticipoTFR(model);
            }
            else
            {
                uc = new UCCalcoloCedoliniTfrDettaglioTFR(model);
            }
            // The chosen view is added to grigliascroll.
            grigliascroll.Children.Add(uc);

        }
    }
}
