namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.Model;
    using Libreria;
    using LibreriaPaghe;
    using System;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Linq;

    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Footer fields that the calculation reads but does not compute: entered by hand, set by
        /// the 730 and allowance screens, or answered once (the safeguard income).
        /// </summary>
        private static readonly string[] CampiPiedeImmessi =
        {
            "Id", "IdCedolini", "AnfCorrente", "AnfCigPagamentoDiretto", "ArrotondamentoAttuale", "GiorniBonusCovid19", "BonusCovid19",
            "CreditoEstero", "QuotaQUIR", "swDecontribuzione", "swMancatoRispettoMinimale", "RedditoSalvaguardia"
        };

        /// <summary>
        /// The whole slip calculation, each time from the body lines: taxable amounts, the bodies'
        /// contributions, INPS, tax with its deductions (the yearly adjustment in December or at the
        /// end of the employment), the bonuses, 730, severance pay, and the totals with union dues.
        /// False, with the user sent back to the events, while an event being entered has not been
        /// calculated.
        /// </summary>
        private bool CalcoloCedolino()
        {
            if (EventoCorrente != null && DipendenteCorrente.ListaCedolinieventi.IndexOf(EventoCorrente) == -1)
            {
                System.Windows.MessageBox.Show("Calcolare o annullare l'evento in corso", InfoGlobali.TitoloMessaggio);
                return false;
            }
            // The body is the linked lines and the manual ones; automatic lines are added below.
            CedolinoCorrente.Vocicorpo = new ObservableCollection<Cedolinicorpo>((ListaVocicorpoCollegate ?? new ObservableCollection<Cedolinicorpo>())
                .Concat((ListaVocicorpoManuali ?? new ObservableCollection<Cedolinicorpo>()).OrderBy(o => o.Ordine)));
            CedolinoCorrente.Enti = new ObservableCollection<Cedolinienti>();
            Cedolinipiede precedente = CedolinoCorrente.Piede ?? new Cedolinipiede();
            CedolinoCorrente.Piede = new Cedolinipiede { ValoreTredicesimaMese = 0, RecuperoFringeBenefits = 0 };
            foreach (var p in typeof(Cedolinipiede).GetProperties().Where(p => p.CanWrite && (p.Name.StartsWith("AF") || CampiPiedeImmessi.Contains(p.Name))))
                p.SetValue(CedolinoCorrente.Piede, p.GetValue(precedente));

            AppoggioImponibili appoggio = new AppoggioImponibili();
            CalcoloVoci(appoggio);
            CedolinoCorrente.Piede.CompetenzeLorde = appoggio.competenzelorde;
            CalcoloContributi(appoggio);
            decimal imponibilesociale = 0;
            for (int i = 1; i <= 6; i++) imponibilesociale += appoggio.imponibilisociali[i, 1];
            CedolinoCorrente.Piede.ImponibilprineVane = imponibilesociale;
            CalcoloContributiInps(appoggio);

            NucleoFamiliare nucleofamiliare = NucleoDipendente(CedolinitipiCorrente.AACertificazione);
            CalcoloFiscaleMensile(appoggio, nucleofamiliare);
            CalcoloImpostaNetta(nucleofamiliare);
            ImpostaImpostaNetta();
            Calcolo730();
            CalcoloTfr();
            if (AttivitaCorrente.TipoPaghe == "P" && FineRapportoNelMese()) CalcoloTfm();

            CalcoloCompetenzeTrattenute(false);
            CalcoloSindacato(appoggio);
            return true;
        }

        private NucleoFamiliare NucleoDipendente(int annofiscale)
        {
            NucleoFamiliare nf = new NucleoFamiliare(DipendenteCorrente.Anagrafica.Id, AnnoCorrente, MeseCorrente, annofiscale);
            nf.stringaStatoCivile = DipendenteCorrente.Anagrafica.StatoCivile;
            return nf;
        }

        private bool FineRapportoNelMese()
            => DipendenteCorrente.DataLicenziamento is DateTime d && d.Year == AnnoCorrente && d.Month == MeseCorrente;

        /// <summary>
        /// The month's deductions on the yearly income the month implies, and the tax withheld:
        /// gross tax less deductions, never below zero. In December, or in the month the employment
        /// ends, the year is adjusted instead: the year's tax on the year's income, less the yearly
        /// deductions and what the year's slips and earlier employments already withheld; a negative
        /// result is paid back. The income bonuses follow the same split.
        /// </summary>
        private void CalcoloImpostaNetta(NucleoFamiliare nucleofamiliare)
        {
            var piede = CedolinoCorrente.Piede;
            bool escluse = CedolinoCorrente.swEsclusioneDetrazione == true;
            decimal imponibile = piede.ImponibileFiscale ?? 0;
            nucleofamiliare.Reddito = imponibile * (DipendenteCorrente.Contratto.NumeroMensilita ?? 12);
            nucleofamiliare.TipoCalcoloDetrazioni = TipoCalcoloDetrazioni.MensileGiorni;
            nucleofamiliare.NumeroGiorni = CedolinoCorrente.GiorniDetrazioni ?? 0;
            if (!escluse) nucleofamiliare.CalcoloDetrazioni();
            ImpostaDetrazioni(nucleofamiliare);
            piede.DetrazioniMese = nucleofamiliare.DetrazioneTotale;
            piede.RitenuteFiscali = Math.Max((piede.ImpostaLorda ?? 0) - nucleofamiliare.DetrazioneTotale, 0);

            bool bonus2020 = CedolinitipiCorrente.AACertificazione > 2020 || (CedolinitipiCorrente.AACertificazione == 2020 && MeseCorrente >= 7);
            if (MeseCorrente != 12 && !FineRapportoNelMese())
            {
                if (bonus2020) CalcoloMensileBonusDL32020(nucleofamiliare);
                else CalcoloMensileBonusDL662014(nucleofamiliare);
                return;
            }

            decimal redditoanno = DatoStorico(StoricoCedoliniFiscale, "ImponibileFiscale") + imponibile + DatoRapportiPrecedenti("ImponibileFiscale");
            int giorni = (int)Math.Min(365, DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni") + (CedolinoCorrente.GiorniDetrazioni ?? 0) + DatoRapportiPrecedenti("GiorniDetrazioni"));
            NucleoFamiliare annuale = NucleoDipendente(CedolinitipiCorrente.AACertificazione);
            annuale.Reddito = redditoanno;
            annuale.NumeroGiorni = giorni;
            annuale.TipoCalcoloDetrazioni = annuale.swDetrazioniAnnualiMesiLavorati ? TipoCalcoloDetrazioni.AnnualeMesilavorati : TipoCalcoloDetrazioni.Annuale;
            if (!escluse) annuale.CalcoloDetrazioni();
            ImpostaDetrazioni(annuale);
            piede.DetrazioneOneri = escluse ? 0 : DipendenteCorrente.DetrazioneOneri;
            piede.ImponibileFiscaleAnno = redditoanno;
            piede.GiorniDetrazioniAnno = giorni;
            piede.ImpostaLordaAnno = annuale.AliquotaFissa != 0 && annuale.swAlqFissaConguaglio
                ? Math.Round(redditoanno * annuale.AliquotaFissa / 100, 2)
                : CalcoloImposte.ImpostaOrdinaria(CedolinitipiCorrente.AAFiscale, TipoCalcolo.Conguaglio, redditoanno);
            piede.DetrazioniAnno = annuale.DetrazioneTotale + piede.DetrazioneOneri;
            piede.ImpostaNettaAnno = Math.Max(piede.ImpostaLordaAnno.Value - piede.DetrazioniAnno.Value, 0);
            piede.ImpostaPagataAnno = DatoStorico(StoricoCedoliniFiscale, "RitenuteFiscali") + DatoRapportiPrecedenti("RitenutaOrdinaria");
            piede.RitenuteFiscali = piede.ImpostaNettaAnno - piede.ImpostaPagataAnno;
            if (bonus2020) CalcoloAnnualeBonusDL32020(redditoanno);
            if (!bonus2020 || CedolinitipiCorrente.AACertificazione == 2020) CalcoloAnnualeBonusDL662014(redditoanno);
        }

        private void ImpostaDetrazioni(NucleoFamiliare nf)
        {
            CedolinoCorrente.Piede.DetrazionePersonale = nf.DetrazionePersonale;
            CedolinoCorrente.Piede.DetrazioneConiuge = nf.DetrazioneConiuge;
            CedolinoCorrente.Piede.DetrazioneFigli = nf.DetrazioneFigli;
            CedolinoCorrente.Piede.DetrazioneAltre = nf.DetrazioneAltre;
        }

        /// <summary>
        /// The sickness sheet of the current event, for the Covid-19 quarantine and isolation
        /// events that are paid as sickness.
        /// </summary>
        private void MalattiaEventiCovid() => StampaEventoMalattia();
    }
}
