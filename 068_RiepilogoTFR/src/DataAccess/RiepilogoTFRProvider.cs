/*
 * Computes severance-pay (TFR) figures for one company from the payroll database: the yearly
 * revaluation of the accrued fund net of advances, a per-employee record list for the PDM
 * tracciato, and three tax payment amounts. Each database method opens its own LibreriaDBContext
 * in a using block and returns plain values or a new ObservableCollection, so no state carries
 * over between calls. CalcoloRivalutazione does no database access and works only on the
 * coefficients and advances the caller passes in. GetRiepilogoTFR and GetCaricaDipendenti only
 * forward to RiepilogoTFR and CaricaDipendenti.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using RiepilogoTFR.Model;
using RiepilogoTFR.VVModel;

namespace RiepilogoTFR.DataAccess
{
    public partial class RiepilogoTFRProvider
    {
        #region metodi
        private decimal? CalcoloRivalutazione(GestioneRiepilogoTFR gestioneRiepilogoTFR, LibreriaPaghe.DatiVariabili dativigenti, decimal? Accantonamento3112, List<Anticipazioni> listaanticipazioni, int mesecalcolo)
        {
            // Base case with no advances: the whole 31/12 balance is revalued with the coefficient
            // of mesecalcolo, e.g. 10000 × (1.015 − 1) = 150.00. Accantonamento3112.Value throws
            // if the balance is null.
            decimal RivalutazioneAnnoCorrente = Decimal.Round((Accantonamento3112.Value * (dativigenti.CoefficientiRivalutazione[mesecalcolo] - 1)), 2);

            decimal totaleanticipazioni = listaanticipazioni.Sum(x => x.Importo);
            // Advances that net to zero, including positive and negative amounts that cancel, keep
            // the base figure.
            if (totaleanticipazioni != 0)
            {
                RivalutazioneAnnoCorrente = 0;

                decimal ancora = Accantonamento3112.Value;

                // Only months before MeseCorrente are walked. Advances in the current or a later
                // month are not subtracted, so they stay inside ancora and are revalued at the
                // mesecalcolo rate.
                for (int mese = 1; mese < gestioneRiepilogoTFR.MeseCorrente; mese++)
                {
                    decimal anticipazionemese = Libreria.FunzioniNumeriche.ToDecimal(listaanticipazioni.Where(x => x.Mese.Equals(mese)).Sum(z => z.Importo));
                    
                    // Capping each month's advance at the remaining balance keeps ancora from
                    // going negative. Advances beyond the fund are not revalued.
                    if (anticipazionemese > ancora)
                        anticipazionemese = ancora;

                    if (anticipazionemese != 0)
                    {
                        decimal Coeff = dativigenti.CoefficientiRivalutazione[mese];

                        // A missing or non-positive coefficient is replaced by 0.125% per month,
                        // e.g. month 4 gives 1.005.
                        if (Coeff <= 1)
                            Coeff = (Decimal)0.00125 * mese + 1;

                        // Worked case: balance 10000 and an advance of 2000 in month 3 with
                        // coefficient 1.004 adds 8.00 here. The 8000 left then adds 8000 × 0.015 =
                        // 120.00, for a total of 128.00.
                        RivalutazioneAnnoCorrente += Decimal.Round((anticipazionemese * (Coeff - 1)), 2);
                        ancora = ancora - anticipazionemese;
                    }
                }

                // If advances used up the whole balance, nothing more is added.
                if (ancora > 0)
                    RivalutazioneAnnoCorrente += Decimal.Round((ancora * (dativigenti.CoefficientiRivalutazione[mesecalcolo] - 1)), 2);
            }

            return (RivalutazioneAnnoCorrente);
        }

        /// <summary>
        /// Builds one TracciatoPDM per employment relationship of the company that overlaps the
        /// year: hired by 31/12, not terminated before 1/1, and Stato not "P". Only records with a
        /// non-zero RetribuzioneUtile or TfrAl are kept, and the result is ordered by Matricola.
        /// </summary>
        internal ObservableCollection<TracciatoPDM> CaricaDatiPDM(int idazienda, int anno)
        {
            // percentizza is the percentage written when the whole accrual goes to the fund.
            // anticipiizza is the flag value written later for employees with advances.
            int percentizza = 100;
            int anticipiizza = 1;

            ObservableCollection<TracciatoPDM> listapdm;

            DateTime datafine = new DateTime(anno, 12, 31);
            DateTime datainizioanno = new DateTime(anno, 1, 1);

            listapdm = new ObservableCollection<TracciatoPDM>();

            using (Libreria.DataContext.LibreriaDBContext _LibreriaDBContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // AsSplitQuery loads the several collection includes in separate queries instead
                // of one wide join. AsNoTracking fits because nothing is saved back.
                List<Libreria.Model.rapportilavoro> listarecord = _LibreriaDBContext.rapportilavoro
                    .Include("anagrafica")
                    .Include("rapportilavorovarianti")
                    .Include("rapportilavorovarianti.qualifiche")
                    .Include("rapportilavorodatiannuali")
                    .Include("rapportilavorovarianti.cedolini")
                    .Include("rapportilavorovarianti.cedolini.cedolinitipi")
                    .Include("rapportilavorovarianti.cedolini.cedolinipiede")
                    .Where(Trl => Trl.IdAzienda == idazienda
                        && (Trl.DataAssunzione.Date <= datafine.Date
                        && ((Trl.DataLicenziamento == null || ((DateTime)Trl.DataLicenziamento).Date >= datainizioanno.Date))
                        && Trl.Stato != "P"))
                    .AsNoTracking()
                    .AsSplitQuery()
                    .ToList();

                foreach (Libreria.Model.rapportilavoro record in listarecord)
                {
                    RiepilogoTFR.Model.TracciatoPDM recordpdm = new RiepilogoTFR.Model.TracciatoPDM();
                    recordpdm.Matricola= record.ProgressivoAssunzione;
                    recordpdm.DataNascita = record.anagrafica.DataNascita;

                    // Any value other than "F", including null, is coded as 1.
                    if (record.anagrafica.Sesso == "F")
                        recordpdm.Sesso = 2;
                    else
                        recordpdm.Sesso = 1;

                    // The variant with the highest Id is used for qualification and contract type.
                    Libreria.Model.rapportilavorovarianti rappvarianti = record.rapportilavorovarianti
                        .OrderByDescending(o => o.Id)
                        .FirstOrDefault();

                    if (rappvarianti != null)
                    {
                        Libreria.Model.qualifiche qualifica = rappvarianti.qualifiche;

                        switch (qualifica.QualificaAssicurativa)
                        {
                            case "2":
                                // Maps QualificaAssicurativa to the export's qualification codes,
                                // with 4 for every unlisted code.
                                recordpdm.Qualifica = 3; // operaio
                                break;

                            case "3":
                                recordpdm.Qualifica = 1; // impiegato
                                break;

                            case "Q": // quadro
                                recordpdm.Qualifica = 2;
                                break;

                            default: // restanti
                                recordpdm.Qualifica = 4;
                                break;
                        }

                        // The contract is fixed-term when an end date is set or the Unilav type is
                        // one of the two listed codes. The checks below run afterwards, so an
                        // apprentice qualification forces "TI", and otherwise a seasonal type
                        // forces "TD".
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.DataTerminePrevista))
                            recordpdm.TipoContratto = "TD";
                        else if (rappvarianti.TipologiaUnilav == "A.02.00" || rappvarianti.TipologiaUnilav == "A.02.01")
                            recordpdm.TipoContratto = "TD";
                        else
                            recordpdm.TipoContratto = "TI";

                        if (LibreriaPaghe.Varie.swApprendista(qualifica.QualificaAssicurativa))
                            recordpdm.TipoContratto = "TI";
                        else if (!string.IsNullOrEmpty(record.TipoStagionali))
                            recordpdm.TipoContratto = "TD";

                    }

                    recordpdm.Assunzione = record.DataAssunzione;
                    recordpdm.AssunzioneStorica = record.DataAssunzione;

                    // A non-zero seniority date overrides the hiring date as the historical start.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.DataAnzianita))
                        recordpdm.AssunzioneStorica = record.DataAnzianita;

                    // The yearly data row of anno + 1 supplies TfrAl and the advances, not the row
                    // of anno itself.
                    Libreria.Model.rapportilavorodatiannuali datiannuali = record.rapportilavorodatiannuali
                        .FirstOrDefault(x => x.Anno == (anno + 1));

                    if (datiannuali != null)
                    {
                        recordpdm.TfrAl = datiannuali.AccantonamentoAzienda;
                        recordpdm.Anticipazioni = Libreria.FunzioniNumeriche.AggiungiValore(datiannuali.AnticipiTfr, datiannuali.AccontiTfr);
                    }


                    foreach (Libreria.Model.rapportilavorovarianti variante in record.rapportilavorovarianti)
                    {
                        // MeseCompetenza is treated as year×100+month, e.g. 202312 / 100 = 2023.
                        // Only payslips of the requested year are summed, across every variant.
                        foreach (Libreria.Model.cedolini cedolino in variante.cedolini.Where(x => (x.cedolinitipi.MeseCompetenza / 100) == anno))
                        {
                            // Each payslip must have at least one cedolinipiede row, or First()
                            // throws.
                            recordpdm.Anticipi = Libreria.FunzioniNumeriche.AggiungiValore(recordpdm.Anticipi, cedolino.cedolinipiede.First().AnticipiTfr);
                            recordpdm.Anticipi = Libreria.FunzioniNumeriche.AggiungiValore(recordpdm.Anticipi, cedolino.cedolinipiede.First().AccontiTfr);

                            if (cedolino.cedolinitfr.FirstOrDefault() != null)
                                recordpdm.TfrPagato = Libreria.FunzioniNumeriche.AggiungiValore(recordpdm.TfrPagato, cedolino.cedolinitfr.First().TfrErogato);

                            decimal? imponibileaccantonato = Libreria.FunzioniNumeriche.AggiungiValore(cedolino.cedolinipiede.First().AccantonamentoTfrAzienda, cedolino.cedolinipiede.First().AccantonamentoTfrFondo);
                            decimal accantonatofondo = Libreria.FunzioniNumeriche.ToDecimal(cedolino.cedolinipiede.First().AccantonamentoTfrFondo);

                            // The percentage is recomputed on each payslip with a fund accrual, so
                            // the last such payslip decides. Example: fund 60 and company 40 give
                            // an imponibile of 100 and 60%.
                            if (accantonatofondo != 0)
                            {
                                if (accantonatofondo == imponibileaccantonato)
                                {
                                    recordpdm.PercentualeFondi = percentizza;
                                }
                                else
                                {
                                    recordpdm.PercentualeFondi = Libreria.FunzioniNumeriche.Arrotonda((accantonatofondo * 100 / (decimal)imponibileaccantonato), 0);
                                }
                            }

                            if (imponibileaccantonato != null)
                            {
                                // The accrual is multiplied by 13.5 and rounded to cents before
                                // being added, e.g. 74.07 × 13.5 = 999.95.
                                imponibileaccantonato = Libreria.FunzioniNumeriche.Arrotonda(((decimal)imponibileaccantonato * (decimal)13.5), 2);
                                recordpdm.RetribuzioneUtile = Libreria.FunzioniNumeriche.AggiungiValore(recordpdm.RetribuzioneUtile, imponibileaccantonato);
                            }
                        }
                    }

                    // Any non-zero fund percentage marks the employee with PrevidenzaTesoreria 1.
                    if (recordpdm.PercentualeFondi != null && recordpdm.PercentualeFondi != 0)
                        recordpdm.PrevidenzaTesoreria = 1;

                    if ((!Libreria.FunzioniNumeriche.IsNullOrZero(recordpdm.RetribuzioneUtile))
                        || (!Libreria.FunzioniNumeriche.IsNullOrZero(recordpdm.TfrAl)))
                        listapdm.Add(recordpdm);
                }
            }

            // Anticipazioni is turned from an amount into a flag: anticipiizza when non-zero,
            // otherwise 0.
            foreach (var item in listapdm)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Anticipazioni))
                    item.Anticipazioni = anticipiizza;
                else
                    item.Anticipazioni = 0;
            }

            // Returns a new sorted collection rather than reordering listapdm.
            ObservableCollection<TracciatoPDM> listapdmorder = new ObservableCollection<TracciatoPDM>(listapdm.OrderBy(o => o.Matricola));

            return listapdmorder;
        }

        #endregion
        #region Interfaccia

        public ObservableCollection<RiepilogoTFR.Model.RiepilogoTFR> GetRiepilogoTFR(GestioneRiepilogoTFR gestioneRiepilogoTFR, RiepilogoTFRVVM model)
        {
            return this.RiepilogoTFR(gestioneRiepilogoTFR, model);
        }

        public ObservableCollection<Dipendenti> GetCaricaDipendenti(int idazienda)
        {
            return CaricaDipendenti(idazienda);
        }

        /// <summary>
        /// Reads three payment amounts of tipo "E" from the company's tributi. Code 1712 comes from
        /// month 11 of annocorrente, and codes 1713 and 1629 come from month 1 of the following
        /// year. Each out value stays 0 when its tributo is absent. When several rows match,
        /// FirstOrDefault takes the first.
        /// </summary>
        public void Get17121713RiepilogoTFR(int idazienda, int annocorrente, out decimal importo1712, out decimal importo1713, out decimal importo1629)
        {
            importo1712 = 0;
            importo1713 = 0;
            importo1629 = 0;


            using (Libreria.DataContext.LibreriaDBContext _LibreriaDBContext = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.aziende aziende = _LibreriaDBContext.aziende
                               .Include("tributi")
                               .FirstOrDefault(z => z.Id == idazienda);

                Libreria.Model.tributi tributo = aziende.tributi.FirstOrDefault(z => z.Anno == annocorrente && z.Tipo == "E" && z.Mese == 11 && z.Codice == "1712");

                if (tributo != null)
                    importo1712 = tributo.Importo;

                tributo = aziende.tributi.FirstOrDefault(z => z.Anno == annocorrente + 1 && z.Tipo == "E" && z.Mese == 1 && z.Codice == "1713");

                if (tributo != null)
                {
                    importo1713 = tributo.Importo;
                    // Code 1713 entries with TipoImporto "C" are returned as negative amounts.
                    // 1712 and 1629 are never negated.
                    if (tributo.TipoImporto == "C")
                        importo1713 = importo1713 * -1;
                }

                tributo = aziende.tributi.FirstOrDefault(z => z.Anno == annocorrente + 1 && z.Tipo == "E" && z.Mese == 1 && z.Codice == "1629");

                if (tributo != null)
                {
                    importo1629 = tributo.Importo;
                }
            }
        }
        #endregion
    }
}
