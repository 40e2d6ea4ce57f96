using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Recomputes the payslip's running counters from the opening annual values plus every
        /// payslip in StoricoCedolini, then stores the totals in DipendenteCorrente.Buffer and
        /// rebuilds InfoCedolini and NotaWeb, so it must run after the history and the current
        /// payslip are loaded.
        /// </summary>
        public void CalcolaContatori()
        {
            DateTime primogiornomeseCorrente;
            DateTime MESEAM;
            Libreria.InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out primogiornomeseCorrente, out MESEAM);
            // Both accrual counters start at zero because the history loop only adds and
            // subtracts, and running this twice without the reset would double the totals.
            CedolinoCorrente.Ratei13maResidui = 0;
            CedolinoCorrente.Ratei14maResidui = 0;
            // The 14th-month counter opens from the annual month count, while the 13th-month
            // counter always starts from zero.
            if ((DipendenteCorrente.Datiannuali.MesiQuattordicesima != null))
            {
                CedolinoCorrente.Ratei14maResidui = DipendenteCorrente.Datiannuali.MesiQuattordicesima;
            }
            CedolinoCorrente.FerieResidue = 0;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Datiannuali.FerieResidue))
            {
                CedolinoCorrente.FerieResidue = DipendenteCorrente.Datiannuali.FerieResidue;
            }
            CedolinoCorrente.FerieMaturate = 0;
            CedolinoCorrente.FerieGodute = 0;
            CedolinoCorrente.FerieMese = 0;
            CedolinoCorrente.PermessiResidui = 0;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Datiannuali.PermessiResidui))
            {
                CedolinoCorrente.PermessiResidui = DipendenteCorrente.Datiannuali.PermessiResidui;
            }
            CedolinoCorrente.PermessiMaturati = 0;
            CedolinoCorrente.PermessiGoduti = 0;
            CedolinoCorrente.PermessiMese = 0;
            // Runs after the resets and before the history loop, so whatever it sets on the
            // current payslip is in place when the totals below use it.
            CalcolaContatoriCoefficienti();

            Boolean cedolinomensileesistente = false;
            if (StoricoCedolini != null)
            {
                foreach (var item in StoricoCedolini)
                {
                    if (item.CoefficienteFerie != null)
                    {
                        CedolinoCorrente.FerieMaturate = CedolinoCorrente.FerieMaturate + item.CoefficienteFerie.Value;
                    }
                    if (item.CoefficientePermessi != null)
                    {
                        CedolinoCorrente.PermessiMaturati = CedolinoCorrente.PermessiMaturati + item.CoefficientePermessi;
                    }
                    if (item.FerieMese != null)
                    {
                        CedolinoCorrente.FerieGodute = CedolinoCorrente.FerieGodute + item.FerieMese;
                    }
                    if (item.PermessiMese != null)
                    {
                        CedolinoCorrente.PermessiGoduti = CedolinoCorrente.PermessiGoduti + item.PermessiMese;
                    }
                    if (item.CoefficienteMensilita != null)
                    {
                        CedolinoCorrente.Ratei13maResidui = CedolinoCorrente.Ratei13maResidui + item.CoefficienteMensilita.Value;
                    }
                    if (item.TredicesimaMese != null)
                    {
                        CedolinoCorrente.Ratei13maResidui = CedolinoCorrente.Ratei13maResidui - item.TredicesimaMese.Value;
                    }
                    // The 14th month accrues with the same monthly coefficient as the 13th, but
                    // only when the contract has more than 13 monthly payments; a null count means
                    // no 14th-month accrual.
                    if ((item.CoefficienteMensilita != null) && (DipendenteCorrente.Contratto.NumeroMensilita != null) && (DipendenteCorrente.Contratto.NumeroMensilita) > 13)
                    {
                        CedolinoCorrente.Ratei14maResidui = CedolinoCorrente.Ratei14maResidui + item.CoefficienteMensilita.Value;
                    }
                    if (item.QuattordicesimaMese != null)
                    {
                        CedolinoCorrente.Ratei14maResidui = CedolinoCorrente.Ratei14maResidui - item.QuattordicesimaMese.Value;
                    }
                    // Marks that a payslip of the same competence month already carried a positive
                    // monthly accrual, so the type "A" June bonus below is not added on top of it.
                    if ((item.MeseCompetenza == CedolinitipiCorrente.MeseCompetenza) && (item.CoefficienteMensilita != null) && (item.CoefficienteMensilita > 0))
                    {
                        cedolinomensileesistente = true;
                    }
                }
            }
            // Slots 91 and 92 hold the 13th and 14th-month accrual totals, and the info lines
            // below read them after the adjustments that follow.
            if (CedolinoCorrente.Ratei13maResidui != null)
            {
                DipendenteCorrente.Buffer[91] = CedolinoCorrente.Ratei13maResidui.Value;
            }
            if (CedolinoCorrente.Ratei14maResidui != null)
            {
                DipendenteCorrente.Buffer[92] = CedolinoCorrente.Ratei14maResidui.Value;
            }
            // aggiunto rateo mensile se cedolino tipo A e non trovo il cedolino mensile
            if ((DipendenteCorrente.RapportoLavoro.DataLicenziamento == null || (DipendenteCorrente.RapportoLavoro.DataLicenziamento >= primogiornomeseCorrente)))
            {
                // A type "A" payslip for December adds one 13th-month unit, e.g. 11 accrued units
                // become 12.
                if ((CedolinitipiCorrente.Tipo == "A") && (CedolinitipiCorrente.MMCompetenza == 12))
                {
                    DipendenteCorrente.Buffer[91] = DipendenteCorrente.Buffer[91] + 1;
                    if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null)
                    {
                        DateTime tempDataLicenziamento = (DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento;
                        if (tempDataLicenziamento.Year == AnnoCorrente && tempDataLicenziamento.Month == 12 && tempDataLicenziamento.Day < 15)
                        {
                            // Caso in cui venga dato il licenziamento entro il 15 dicembre non spetta la tredicesima
                            DipendenteCorrente.Buffer[91] = DipendenteCorrente.Buffer[91] - 1;
                        }
                    }
                    // Only the first open maternity event with type "M" and subtype "M" counts; an
                    // event with no end date is treated as still open.
                    Cedolinieventi mat = DipendenteCorrente.ListaCedolinieventi.FirstOrDefault(z => z.Tipo == "M" && z.SottoTipo == "M" && (z.DataFine == null || z.DataFine >= primogiornomeseCorrente));
                    if (mat != null)
                    {
                        // Maternity ends 5 months after it starts, or 3 months after the birth
                        // date when that is later and the start is not after it; e.g. a start on 1
                        // March and a birth on 20 June give 20 September.
                        DateTime DataFineMaternita = mat.DataInizio.AddMonths(5);
                        if (mat.DataParto != null)
                        {
                            DateTime DataPartoAggiunta = ((DateTime)mat.DataParto).AddMonths(3);
                            if (mat.DataInizio <= DataPartoAggiunta)
                            {
                                if (DataPartoAggiunta > DataFineMaternita)
                                {
                                    DataFineMaternita = DataPartoAggiunta;
                                }
                            }
                        }
                        // When that end falls before MESEAM the user must confirm the extra unit;
                        // the dialog defaults to No, which takes the unit back off.
                        if (DataFineMaternita < MESEAM)
                        {
                            if (System.Windows.MessageBox.Show("Evento di maternità che incide nel mese corrente. Confermi l'incremento del rateo di tredicesima?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
                            {
                                DipendenteCorrente.Buffer[91] = DipendenteCorrente.Buffer[91] - 1;
                            }
                        }
                    }
                    // The event list is replaced with an empty one after the check, so a later
                    // call finds no maternity event.
                    DipendenteCorrente.ListaCedolinieventi = new ObservableCollection<Cedolinieventi>();
                }
                // A type "A" payslip for June adds one 14th-month unit only when no payslip of
                // that month already carried the accrual.
                if ((CedolinitipiCorrente.Tipo == "A") && (CedolinitipiCorrente.MMCompetenza == 6) && (!cedolinomensileesistente))
                {
                    DipendenteCorrente.Buffer[92] = DipendenteCorrente.Buffer[92] + 1;
                }
            }
            // Slots 87 and 88 hold the leave and permit balance after the current month: opening +
            // accrued + this month's coefficient - taken earlier - taken this month. .Value throws
            // if any of these terms is null.
            DipendenteCorrente.Buffer[87] = ((CedolinoCorrente.FerieResidue + CedolinoCorrente.FerieMaturate + CedolinoCorrente.CoefficienteFerie - CedolinoCorrente.FerieGodute) - CedolinoCorrente.FerieMese).Value;
            DipendenteCorrente.Buffer[88] = ((CedolinoCorrente.PermessiResidui + CedolinoCorrente.PermessiMaturati + CedolinoCorrente.CoefficientePermessi - CedolinoCorrente.PermessiGoduti) - CedolinoCorrente.PermessiMese).Value;

            // The current payslip's own coefficient is added both to the buffer and to the payslip
            // counters, after the history loop, so it is counted once.
            if (CedolinoCorrente.CoefficienteMensilita != null)
            {
                DipendenteCorrente.Buffer[91] = DipendenteCorrente.Buffer[91] + CedolinoCorrente.CoefficienteMensilita.Value;
                CedolinoCorrente.Ratei13maResidui = CedolinoCorrente.Ratei13maResidui + CedolinoCorrente.CoefficienteMensilita.Value;
                if ((DipendenteCorrente.Contratto.NumeroMensilita != null) && (DipendenteCorrente.Contratto.NumeroMensilita) > 13)
                {
                    DipendenteCorrente.Buffer[92] = DipendenteCorrente.Buffer[92] + CedolinoCorrente.CoefficienteMensilita.Value;
                    CedolinoCorrente.Ratei14maResidui = CedolinoCorrente.Ratei14maResidui + CedolinoCorrente.CoefficienteMensilita.Value;
                }
            }
            DipendenteCorrente.Buffer[118] = Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.CoefficienteMensilita);

            CedolinoCorrente.FerieResidueMese = DipendenteCorrente.Buffer[87];
            CedolinoCorrente.PermessiResiduiMese = DipendenteCorrente.Buffer[88];

            InfoCedolini = new ObservableCollection<Info>();

            if (!String.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.Note))
            {
                InfoCedolini.Add(new Info() { Descrizione = DipendenteCorrente.Rapportolavorovarianti.Note });
            }
            // The web note always starts with the variant note and a trailing space, even when the
            // note is empty.
            DipendenteCorrente.NotaWeb = string.Empty;
            DipendenteCorrente.NotaWeb = DipendenteCorrente.Rapportolavorovarianti.Note + " ";
            // "Licenziato" is added only for a dismissal with no planned end date and a Uniemens
            // dismissal type other than "1B".
            if ((!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataLicenziamento)) && (Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista)) && (DipendenteCorrente.RapportoLavoro.TipoLicenziamentoUniemens != "1B"))
            {
                DipendenteCorrente.NotaWeb += "Licenziato ";
            }
            DipendenteCorrente.NotaWeb += provider.GetNotaWeb(CedolinoCorrente.IdRapportoLavoro, MeseCorrente, AnnoCorrente);
            String stringaperinfoF = "Ferie Residue";
            if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "G")
            {
                stringaperinfoF = stringaperinfoF + " Giorni";
            }
            else
            {
                stringaperinfoF = stringaperinfoF + " Ore";
            }
            String stringaperinfoP = "Permessi Residui";
            if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "G")
            {
                stringaperinfoP = stringaperinfoP + " Giorni";
            }
            else
            {
                stringaperinfoP = stringaperinfoP + " Ore";
            }
            // Same sum as slot 87, written in a different order, so the info line matches
            // FerieResidueMese.
            InfoCedolini.Add(new Info() { Descrizione = stringaperinfoF, Valore = ((CedolinoCorrente.FerieResidue + CedolinoCorrente.FerieMaturate - CedolinoCorrente.FerieGodute) - CedolinoCorrente.FerieMese + CedolinoCorrente.CoefficienteFerie).Value });
            InfoCedolini.Add(new Info() { Descrizione = stringaperinfoP, Valore = ((CedolinoCorrente.PermessiResidui + CedolinoCorrente.PermessiMaturati - CedolinoCorrente.PermessiGoduti) - CedolinoCorrente.PermessiMese + CedolinoCorrente.CoefficientePermessi).Value });
            InfoCedolini.Add(new Info() { Descrizione = "Ratei 13ma Maturati", Valore = Math.Round(DipendenteCorrente.Buffer[91], 2) });
            if ((DipendenteCorrente.Contratto.NumeroMensilita != null) && (DipendenteCorrente.Contratto.NumeroMensilita) > 13)
            {
                InfoCedolini.Add(new Info() { Descrizione = "Ratei 14ma Maturati", Valore = Math.Round(DipendenteCorrente.Buffer[92], 2) });
            }
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli))
            {
                InfoCedolini.Add(new Info() { Descrizione = "Giorni anno", Valore = DatoStorico(StoricoCedolini, "GiorniLavorati") });
            }
            // For pay type "P" the lines built so far are dropped, and only the hour-bank lines
            // below remain.
            if (AttivitaCorrente.TipoPaghe == "P")
            {
                InfoCedolini = new ObservableCollection<Info>();
            }
            // aggiungo info su banca ore
            foreach (Bancaore item in ListaBancaOre)
            {
                decimal? bancaor = null;
                // Both out parameters write to the same variable, which is never read; only the
                // returned balance is used, and zero or null balances add no line.
                decimal? residuoBancaOre = provider.CaricaResiduoBancaOre(item.Id, DipendenteCorrente.IdRapportoLavoro, CedolinoCorrente.Id, CedolinitipiCorrente.MeseCompetenza, out bancaor, out bancaor);
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(residuoBancaOre))
                {
                    InfoCedolini.Add(new Info() { Descrizione = item.Descrizione, Valore = residuoBancaOre.Value });
                }
            }
        }
    }
}
