/*
 * Print screen whose print button picks the routine by income year. From 2015 on, CU output and
 * 770 sections are checked separately and may both run; before that, the older switches drive
 * Stampa. The other buttons pass single PDFs, e-mail, app sending, per-company PDFs and exit
 * straight to the view-model.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Logica di interazione per UCDichiarazioniAnnualiStampe2015.xaml
    /// </summary>
    public partial class UCDichiarazioniAnnualiStampe2015 : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCDichiarazioniAnnualiStampe2015()
        {
            InitializeComponent();
        }
        public UCDichiarazioniAnnualiStampe2015(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // For example, AnnoRedditi 2016 with CU ordinaria and frontespizio both set calls
            // StampaCU2015 and then Stampa.
            if (model.AnnoRedditi >= 2015)
            {
                if (model.swStampaCUOrdinaria || model.swStampaCUSintetica)
                    model.StampaCU2015();
                if (model.swStampaFrontespizio || model.swStampaST || model.swStampaSV || model.swStampaSX || model.swStampaSY)
                    model.Stampa();
            }
            else
            {
                if (model.swCUDStampa || model.sw770Stampa || model.swCUStampa)
                    model.Stampa();
            }
        }

        /// <summary>
        /// Runs with no selection check, unlike the print button.
        /// </summary>
        private void PDFSingoli_Click(object sender, RoutedEventArgs e)
        {
            model.StampaPDFSingoli();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.EsciPageStampe();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            model.InviaEmail();
        }

        /// <summary>
        /// Per-company PDFs follow the same split but do nothing at all for years before 2015.
        /// </summary>
        private void PDFAziende(object sender, RoutedEventArgs e)
        {
            if (model.AnnoRedditi >= 2015)
            {
                if (model.swStampaCUOrdinaria || model.swStampaCUSintetica)
                    model.StampaCUAziende();
                if (model.swStampaFrontespizio || model.swStampaST || model.swStampaSV || model.swStampaSX || model.swStampaSY)
                    model.Stampa770Aziende();
            }
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            model.InvioApp();
        }
    }
}
