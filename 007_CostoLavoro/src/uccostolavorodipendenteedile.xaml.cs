/*
 * Construction-worker view bound to the shared model. Checking or unchecking the southern
 * decontribution box recomputes the INPS cost of the current calculation, so the stored value
 * always matches the checkbox state.
 */
using FormattazioneValori;
using System;
using System.Windows;
using System.Windows.Controls;

using System.Windows.Markup;
using System.IO.IsolatedStorage;
using CostoLavoro.VVModel;
using CostoLavoro.Model;
using DocumentFormat.OpenXml.Wordprocessing;
using System.Security.Policy;
using WelteFen.RenvaVio.Main;
using Entità;
using Controlli;
using Libreria;

namespace CostoLavoro
{
    /// <summary>
    /// Interaction logic for UCCostoLavoroDipendenteEdile.xaml
    /// </summary>
    public partial class UCCostoLavoroDipendenteEdile : UserControl
    {
        CostoLavoroVVM model = null;
        public UCCostoLavoroDipendenteEdile()
        {
            InitializeComponent();
        }

        public UCCostoLavoroDipendenteEdile(CostoLavoroVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }
        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            // Both Checked and Unchecked call the same method. The base cost is rebuilt before any
            // reduction, so unchecking restores the plain value.
            RicalcoloDecontribuzioneSUD();
        }

        private void RicalcoloDecontribuzioneSUD()
        {
            // The cast applies to the whole product, which is divided by 100 and rounded to cents.
            // For example, with indirect pay 2000, total rate 40 and employee rate 10, the result
            // is 2000 × 30 / 100 = 600.
            if (model.CostoLavoroCalcoloCorrente != null)
            {
                model.CostoLavoroCalcoloCorrente.CostoEdileInps =
                    Math.Round((decimal)(model.CostoLavoroCalcoloCorrente.CostoEdileRetribuzioneInDiretta *
                            (model.CostoLavoroCalcoloCorrente.ContributiTotali.Value - model.CostoLavoroCalcoloCorrente.ContributiDipendente.Value)) / 100, 2);
                if (model.CostoLavoroCalcoloCorrente.swDecontribuzioneSUD)
                {
                    //            1) - dall'importo contributivo è da scalare (o da assorbire in caso di retribuzione base maggiore al minimo) 1 euro;
                    //         2) - la decontribuzione è una percentuale della contribuzione, variabile per anno, come segue:
                    //         a. 2021-2025: 30%,
                    //         b. 2026-2027: 20%,
                    //         c. 2028-2029: 10%.

                    if (model.AnnoCorrente >= 2021 && model.CostoLavoroCalcoloCorrente.swDecontribuzioneSUD)
                    {
                        // One point is taken off the employer rate difference. With the numbers
                        // above this gives 40 − 10 − 1 = 29.
                        decimal contribuzioneTotale = FunzioniNumeriche.ToDecimal(model.CostoLavoroCalcoloCorrente.ContributiTotali) - FunzioniNumeriche.ToDecimal(model.CostoLavoroCalcoloCorrente.ContributiDipendente) - 1;
                        decimal aliquotaDecontribuita = 30;

                        // Any year from 2021 outside 2026–2029 keeps 30, including years after
                        // 2029. Years before 2021 get no reduction at all.
                        if (model.AnnoCorrente >= 2026 && model.AnnoCorrente <= 2027)
                            aliquotaDecontribuita = 20;
                        else if (model.AnnoCorrente >= 2028 && model.AnnoCorrente <= 2029)
                            aliquotaDecontribuita = 10;

                        // Two percentages are multiplied here, hence the division by 10000.
                        // Continuing the example, 2000 × 29 × 30 / 10000 = 174, so CostoEdileInps
                        // becomes 600 − 174 = 426.
                        decimal importoDecontribuzione = Math.Round(((decimal)model.CostoLavoroCalcoloCorrente.CostoEdileRetribuzioneInDiretta * contribuzioneTotale * aliquotaDecontribuita) / 10000, 2);
                        model.CostoLavoroCalcoloCorrente.CostoEdileInps = model.CostoLavoroCalcoloCorrente.CostoEdileInps - importoDecontribuzione;
                    }
                }
            }
        }
        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            RicalcoloDecontribuzioneSUD();
        }
    }
} //fine Namespace
