/*
 * Handles the user actions for one spesometro communication in a partial view-model: creating,
 * opening, saving and deleting its frontispiece, and checking a chosen customer or supplier
 * against the rules of the quadro being edited. Each action works on the shared
 * SpesometroCorrente, reads company and activity data from AziendaCorrente and AttivitaCorrente,
 * and hands persistence to provider. After a save or delete it leaves the management page through
 * EsciPageGestione. The checks in LetturaClifor and ControlloCliforEstero only show error message
 * boxes and never reject the selection, so the user may continue after a warning.
 */
using Controlli;

using System;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;
using ComunicazionePolivalente.Model;
using Libreria;
using ComunicazionePolivalente.DataAccess;
using GestioneAnagrafica.DataAccess;
using Microsoft.EntityFrameworkCore;
using System.Windows.Controls.Primitives;
using System.ComponentModel;
using GestioneAnagrafica.Model;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Builds a new communication in memory only; nothing is saved until AggiornaFrontespizio
        /// runs.
        /// </summary>
        public void AggiungiComunicazione()
        {
            // Every quadro list starts as an empty collection and QuadroTA as a new instance, so
            // code that adds rows finds no null members.
            SpesometroCorrente = new Spesometro();
            SpesometroCorrente.ListaQuadroFA  = new ObservableCollection<Spesometrofa>();
            SpesometroCorrente.ListaQuadroSA = new ObservableCollection<Spesometrosa>();
            SpesometroCorrente.ListaQuadroBL = new ObservableCollection<Spesometrobl>();
            SpesometroCorrente.ListaQuadroFE = new ObservableCollection<Spesometrofe>();
            SpesometroCorrente.ListaQuadroFR = new ObservableCollection<Spesometrofr>();
            SpesometroCorrente.ListaQuadroNE = new ObservableCollection<Spesometrone>();
            SpesometroCorrente.ListaQuadroNR = new ObservableCollection<Spesometronr>();
            SpesometroCorrente.ListaQuadroDF = new ObservableCollection<Spesometrodf>();
            SpesometroCorrente.ListaQuadroFN = new ObservableCollection<Spesometrofn>();
            SpesometroCorrente.ListaQuadroSE = new ObservableCollection<Spesometrose>();
            SpesometroCorrente.ListaQuadroTU = new ObservableCollection<Spesometrotu>();
            SpesometroCorrente.QuadroTA = new Spesometrota();
            
            SpesometroCorrente.IdAzienda = AziendaCorrente.Id;
            // The communication covers the year before the company's current exercise, for example
            // 2016 gives 2015. Value throws if EsercizioCorrente is null.
            SpesometroCorrente.Anno = AziendaCorrente.EsercizioCorrente.Value - 1;
            if (SpesometroCorrente.Anno < 2014) // <== anno minimo per poter poolare questo spesometro
                SpesometroCorrente.Anno = 2014;
            SpesometroCorrente.TipoSpesometro = "U";
            if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.IdStudio))
                SpesometroCorrente.IdStudio = AziendaCorrente.IdStudio.Value;

            // First throws InvalidOperationException unless the activity has an exercise row for
            // exactly that year, including the 2014 floor set above.
            Aziendeattivitadatiannuali datiattivita =
                AttivitaCorrente.ListaEsercizi.First(a => a.Anno == SpesometroCorrente.Anno);

            // TipoInvioTelematico 0 maps to "S" and 1 maps to "C". Any other value leaves
            // ImpegnoTrasmettere as the new Spesometro holds it.
            if (datiattivita.TipoInvioTelematico == 0)
                SpesometroCorrente.ImpegnoTrasmettere = "S";

            if (datiattivita.TipoInvioTelematico == 1)
                SpesometroCorrente.ImpegnoTrasmettere = "C";


            SpesometroCorrente.DataImpegno = DateTime.Today;
            // This passes false, where ModificaFrontespizio passes true for an existing record.
            VediPageGestione(false);
        }

        /// <summary>
        /// Opens an existing record by id. First throws if ListaSpesometro has no such id.
        /// </summary>
        public void ModificaFrontespizio(int Idspesometro)
        {
            SpesometroCorrente = ListaSpesometro.First(x => x.Id == Idspesometro);
            // Editing the TA quadro goes through SpesometroTACorrente, so it is pointed at the
            // loaded record's own QuadroTA.
            SpesometroTACorrente = SpesometroCorrente.QuadroTA;
            VediPageGestione(true);
        }


        public void AggiornaFrontespizio()
        {

            // Save and delete report success as a bool. On false nothing changes on screen and the
            // user stays on the page.
            bool flg = provider.AggiornaFrontespizio(SpesometroCorrente);
            if (flg)
            {
                // The page is left only while Pannello is enabled. The panel is rebuilt in either
                // case, so the view reflects the saved data.
                if (Pannello.IsEnabled)
                    EsciPageGestione();
                CreaPannello(true);
            }

        }

        public void CancellaFrontespizio()
        {
            // The default button is No, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No)
                == MessageBoxResult.No)
                return;
            bool flg = provider.CancellaFrontespizio(SpesometroCorrente);
            if (flg)
                EsciPageGestione();
        }

        /// <summary>
        /// Sets CliforCorrente for the given id and runs the checks of the named quadro. An id of 0
        /// leaves CliforCorrente null and skips all checks. A quadro code with no matching case
        /// also runs no check.
        /// </summary>
        internal void LetturaClifor(int idclifor, string quadro)
        {
            CliforCorrente = null;
            if (idclifor != 0)
            {
                // First throws if the id is not in ListaClientiFornitori.
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == idclifor);
                switch (quadro)
                {
                    case "FA":
                        // A subject flagged for the summary sheet marks the current FA row as a
                        // summary document before the identifier check. Such a subject therefore
                        // never triggers the warning below.
                        if (CliforCorrente.swSchedaRiepilogativa == true)
                            SpesometroFACorrente.swDocumentoRiepilogativo = true;
                        // The warning appears only when the subject has neither fiscal code nor
                        // VAT number and the row is not a summary document. A null flag counts as
                        // not set.
                        if ((string.IsNullOrEmpty(CliforCorrente.CodiceFiscale) && string.IsNullOrEmpty(CliforCorrente.PartitaIva))
                            && (SpesometroFACorrente.swDocumentoRiepilogativo == null || SpesometroFACorrente.swDocumentoRiepilogativo == false))
                            MessageBox.Show("Attenzione !!! Scegliere un soggetto con PArtita IVA/Codice fiscale o barrare doc. riepilogativo", Libreria.InfoGlobali.TitoloMessaggio,
                                MessageBoxButton.OK, MessageBoxImage.Error);
                        break;
                    case "SA":
                        if (string.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                            MessageBox.Show("Attenzione !!! Scegliere un soggetto con Codice fiscale", Libreria.InfoGlobali.TitoloMessaggio,
                                MessageBoxButton.OK, MessageBoxImage.Error);
                        break;
                    // BL, SE, TU and FN share the foreign-subject check. It uses the full registry
                    // record rather than the customer or supplier fields.
                    case "BL":
                        ControlloCliforEstero();
                        break;
                    case "SE":
                        ControlloCliforEstero();
                        break;
                    case "TU":
                        ControlloCliforEstero();
                        break;
                    case "FE":
                        // Same rule as FA, applied to the current FE row.
                        if (CliforCorrente.swSchedaRiepilogativa == true)
                            SpesometroFECorrente.swDocumentoRiepilogativo = true;
                        if ((string.IsNullOrEmpty(CliforCorrente.CodiceFiscale) && string.IsNullOrEmpty(CliforCorrente.PartitaIva))
                            && (SpesometroFECorrente.swDocumentoRiepilogativo == null || SpesometroFECorrente.swDocumentoRiepilogativo == false))
                            MessageBox.Show("Attenzione !!! Scegliere un soggetto con PArtita IVA/Codice fiscale o barrare doc. riepilogativo", Libreria.InfoGlobali.TitoloMessaggio,
                                MessageBoxButton.OK, MessageBoxImage.Error);
                        break;
                    case "FR":
                        if (CliforCorrente.swSchedaRiepilogativa == true)
                            SpesometroFRCorrente.swDocumentoRiepilogativo = true;
                        // FR accepts only a VAT number. A fiscal code alone still triggers the
                        // warning unless the row is a summary document.
                        if (string.IsNullOrEmpty(CliforCorrente.PartitaIva)
                            && (SpesometroFRCorrente.swDocumentoRiepilogativo == null || SpesometroFRCorrente.swDocumentoRiepilogativo == false))
                            MessageBox.Show("Attenzione !!! Scegliere un soggetto con PArtita IVA o barrare doc. riepilogativo", Libreria.InfoGlobali.TitoloMessaggio,
                                MessageBoxButton.OK, MessageBoxImage.Error);
                        break;
                    case "NE":
                        // NE needs at least one of the two identifiers, and NR below needs a VAT
                        // number. Neither case looks at a summary flag.
                        if (string.IsNullOrEmpty(CliforCorrente.CodiceFiscale)
                            && string.IsNullOrEmpty(CliforCorrente.PartitaIva))
                            MessageBox.Show("Attenzione !!! Scegliere un soggetto con PArtita IVA o Codice fiscale ", Libreria.InfoGlobali.TitoloMessaggio,
                                MessageBoxButton.OK, MessageBoxImage.Error);
                        break;
                    case "NR":
                        if (string.IsNullOrEmpty(CliforCorrente.PartitaIva))
                            MessageBox.Show("Attenzione !!! Scegliere un soggetto con PArtita IVA ", Libreria.InfoGlobali.TitoloMessaggio,
                                MessageBoxButton.OK, MessageBoxImage.Error);
                        break;
                    case "DF":
                        if (string.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                            MessageBox.Show("Attenzione !!! Scegliere un soggetto con Codice fiscale", Libreria.InfoGlobali.TitoloMessaggio,
                                MessageBoxButton.OK, MessageBoxImage.Error);
                        break;
                    case "FN":
                        ControlloCliforEstero();
                        break;
                }

            }


        }

        

        /// <summary>
        /// Loads the registry record of CliforCorrente, checks that its personal or address data is
        /// present, and then checks the municipality code it points to.
        /// </summary>
        private void ControlloCliforEstero()
        {
            Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
            string codicecomune = string.Empty;
            // Natural persons need surname, name, birth date and birth place. Their municipality
            // lookup uses LocalitaLegale, while other subjects use ComuneLegale.
            if (GestioneAnagrafica.Varie.PersonaFisica(anag.TipoSoggetto))
            {
                if (string.IsNullOrEmpty(anag.Cognome)
                    || string.IsNullOrEmpty(anag.Nome)
                    || FunzioniNumeriche.IsNullOrZero(anag.DataNascita)
                    || string.IsNullOrEmpty(anag.LuogoNascita))
                    MessageBox.Show("Attenzione !!! Mancanza di dati anagrafici persona fisica",
                        Libreria.InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.OK, MessageBoxImage.Error);
                codicecomune = anag.LocalitaLegale;
            }
            else
            {
                if (string.IsNullOrEmpty(anag.ComuneLegale) || string.IsNullOrEmpty(anag.IndirizzoLegaleCompleto))
                    MessageBox.Show("Attenzione !!! Mancanza del comune e/o indirizzo", Libreria.InfoGlobali.TitoloMessaggio,
                                MessageBoxButton.OK, MessageBoxImage.Error);
                codicecomune = anag.ComuneLegale;
            }

            // The lookup matches on CodiceCatastale. When no municipality matches, neither of the
            // following warnings can appear.
            Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
            if (comune != null && comune.CodiceErario == 0)
                MessageBox.Show("Attenzione !!! Stato di nascita con corretto", Libreria.InfoGlobali.TitoloMessaggio,
                MessageBoxButton.OK, MessageBoxImage.Error);
            // Code 37 triggers the San Marino warning for every communication type except "S". New
            // communications are created as "U", so they get the warning.
            if (comune != null && SpesometroCorrente.TipoSpesometro != "S" && comune.CodiceErario == 37)
                MessageBox.Show("Attenzione !!! Utilizzo di soggetto residente in San Marino", Libreria.InfoGlobali.TitoloMessaggio,
                MessageBoxButton.OK, MessageBoxImage.Error);

        }

        /// <summary>
        /// Warns when a tax amount exceeds the 22% tax on the taxable amount, rounded to zero
        /// decimals. A null or zero taxable amount skips the check. A null tax makes the lifted
        /// comparison false, so no warning appears.
        /// </summary>
        private void ctrImposta(decimal? importo, decimal? imposta)
        {
            if (!FunzioniNumeriche.IsNullOrZero(importo))
            {
                decimal imposta22 = FunzioniNumeriche.Arrotonda(Libreria.Varie.CalcoloImposta(importo.Value, "22", false), 0);
                if (imposta > imposta22)
                    MessageBox.Show("ATTENZIONE !!! Imposta superiore all'aliquota massima", Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error);

            }
        }



    }
}
