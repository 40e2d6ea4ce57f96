using System;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Collections.ObjectModel;
using System.ComponentModel;
using CalcoloCedolini.Model;
using Libreria;
using Libreria.Login;
using System.Windows.Controls;
using System.Windows;
using Controlli.VistaDati;
using LibreriaPaghe;
using CalcoloCedolini.DataAccess;
using Presenze.Model;
using System.Windows.Threading;
using System.Data.SqlClient;
using Excel = Microsoft.Office.Interop.Excel;
using Word = Microsoft.Office.Interop.Word;
using System.Printing;
using Libreria.GestioneTabelle;
using System.Data;
using LibreriaPaghe.Cedolino;
using GestioneAnagrafica.Model;
using Stampa;
using Presenze;
using LibreriaPaghe.Stampe.Cedolino;
using Presenze.VVModel;
using LibreriaPaghe.Stampe.Emolumenti;
using LibreriaPaghe.Stampe.Cedolino.Premi;
using System.Reflection;
using LibreriaPaghe.Excel;
using Main;
using CalcoloCedolini.Utenze;
using LibreriaPaghe.Stampe.M770;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Builds one page of the payslip preview into a new CedolinoTampone added to
        /// listacedolinotampone. When the body lines do not fit on one page it calls itself to
        /// build the next page, so one payslip can add several entries. swnuovo true starts from
        /// the first body line and page 1. False carries on from numerorighi and raises
        /// numeropagina.
        /// </summary>
        public void PreparaAnteprima(ObservableCollection<CedolinoTampone> listacedolinotampone, bool swnuovo)
        {
            decimal divisorepart_time = 100;
            decimal divisoreore = 10;
            // Multiplying by -1 turns a negative withholding into the positive credit amount. For
            // example, RitenuteFiscali -35.20 gives ConguaglioCredito 35.20.
            decimal divisoreprogede = -1;
            //rettifica ritenute negative
            if (!DipendenteCorrente.Anagrafica.RagionprineVane.Contains("RIASSUNTIVA"))
            {
                // This runs on every call, including each continuation page. A negative value
                // moves to ConguaglioCredito and a non-negative one to ImpostaNetta. Summary
                // payslips, whose name contains "RIASSUNTIVA", keep their footer untouched.
                if (CedolinoCorrente.Piede.RitenuteFiscali < 0)
                {
                    CedolinoCorrente.Piede.ConguaglioCredito = CedolinoCorrente.Piede.RitenuteFiscali * divisoreprogede;
                }
                else
                    CedolinoCorrente.Piede.ImpostaNetta = CedolinoCorrente.Piede.RitenuteFiscali;
            }
            // Recalculates earnings and deductions before the body lines are read below. The lines
            // are then snapshotted into listacorpo, so the order of these two steps matters.
            CalcoloCompetenzeTrattenute(true);
            var listaelementi = provider.CaricaElementiRetributivi();
            var datitampone = new CedolinoTampone();
            // Only lines whose item is not excluded from printing, or that have no item at all,
            // are printed, sorted by Ordine. On a continuation page numerorighi indexes into this
            // same filtered, ordered list.
            var listacorpo = new ObservableCollection<Cedolinicorpo>(CedolinoCorrente.Vocicorpo.Where(z => (z.Voce == null || z.Voce.swEsclusioneStampa != true)).OrderBy(z => z.Ordine));
            if (swnuovo)
            {
                numerorighi = 0;
                numeropagina = 1;
            }
            else
            {
                numeropagina++;
            }
            // The entry is added to the list before it is filled. Because of this, a continuation
            // page built by the recursive call below always comes after the current page in the
            // list.
            listacedolinotampone.Add(datitampone);
            datitampone.CodiceAzienda = AziendaCorrente.Codice;
            datitampone.CodiceAttivita = AttivitaCorrente.Codice;
            datitampone.RagionprineVane = AziendaCorrente.RagionprineVane;
            if (InfoGlobali.LicenzaUso == "21")
                datitampone.RagionprineVane = AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane;
            datitampone.IndirizzoAzienda = AnagraficaAzienda.IndirizzoLegaleCompleto;
            datitampone.LocalitaAzienda = AnagraficaAzienda.DescrizioneComuneLegale;
            if (DipendenteCorrente.Anagrafica.RagionprineVane != "RIASSUNTIVA" && !FunzioniNumeriche.IsNullOrZero(AttivitaCorrente.IdSede))
            {
                // The work site is printed only when bridator place or address differs from the
                // registered office, or for one fixed tax code.
                if (AttivitaCorrente.LocalitaSedeLavoro != datitampone.LocalitaAzienda || AttivitaCorrente.IndirizzoSedeLavoro != datitampone.IndirizzoAzienda|| aziendacorrente.CodiceFiscale == "05009370650")
                {
                    datitampone.DescrizioneSedeLavoro = "Sede di lavoro";
                    datitampone.IndirizzoSedeLavoro = AttivitaCorrente.IndirizzoSedeLavoro;
                    datitampone.LocalitaSedeLavoro = AttivitaCorrente.LocalitaSedeLavoro;
                }
                if (InfoGlobali.LicenzaUso == "29") datitampone.DescrizioneSedeLavoro += " " + AttivitaCorrente.Descrizione;
                if (InfoGlobali.LicenzaUso == "21") datitampone.DescrizioneSedeLavoro += " " + AttivitaCorrente.Codice.ToString() + " " + AttivitaCorrente.Descrizione;
                // For these tax codes an address set on the individual employment record takes
                // priority over the activity's work site. It applies only when the provider
                // returns a non-empty address or municipality.
                if (aziendacorrente.CodiceFiscale == "03703440655" || aziendacorrente.CodiceFiscale == "04873840658" || aziendacorrente.CodiceFiscale == "02507040596" || aziendacorrente.CodiceFiscale == "08516441006" || aziendacorrente.CodiceFiscale == "05009370650")
                {
                    provider.GetLuogoLavoroDipendente(CedolinoCorrente.IdRapportoLavoroVarianti,out string indirizzo,out string comune);
                    if (!string.IsNullOrEmpty(indirizzo) || !string.IsNullOrEmpty(comune))
                    {
                        datitampone.DescrizioneSedeLavoro = "Sede di lavoro";
                        datitampone.IndirizzoSedeLavoro = indirizzo;
                        datitampone.LocalitaSedeLavoro = comune;
                    }
                }
            }
            datitampone.PosizioneInail = DipendenteCorrente.PosizioneInail;
            if (DipendenteCorrente.EntePrevidenziale != null)
            {
                datitampone.MatricolaInps = DipendenteCorrente.EntePrevidenziale.Matricola;
                // A non-zero DACida replaces the social security number on the slip.
                if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.EntePrevidenziale.DACida))
                    datitampone.MatricolaInps = DipendenteCorrente.EntePrevidenziale.DACida.ToString();
            }
            datitampone.CodiceFiscaleAzienda = AziendaCorrente.CodiceFiscale;
            datitampone.DescrizioneMese = CedolinitipiCorrente.Descrizione;
            datitampone.Nome = DipendenteCorrente.Anagrafica.RagionprineVane;
            datitampone.Matricola = DipendenteCorrente.Matricola;
            if (DipendenteCorrente.Anagrafica.RagionprineVane != "RIASSUNTIVA" && DipendenteCorrente.Anagrafica.RagionprineVane != "RIASSUNTIVA ATTIVITA'")
            {
                if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.IdCentroCosto))
                {
                    if (ListaCentriCosto == null) ListaCentriCosto = provider.GetCaricaCentriCosto();
                    // FirstOrDefault followed by .Descrizione assumes the cost centre id is always
                    // in ListaCentriCosto. The list is loaded lazily once and then reused on later
                    // calls.
                    datitampone.DescrizioneCentroCosto = ListaCentriCosto.FirstOrDefault(z => z.Id == DipendenteCorrente.Rapportolavorovarianti.IdCentroCosto).Descrizione;
                }
                if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataAnzianita))
                {
                    // The seniority date is shown only when it falls before hiring and in a
                    // different month. A date in the same month as hiring adds nothing and is left
                    // off.
                    if (((DateTime)DipendenteCorrente.RapportoLavoro.DataAnzianita) < DipendenteCorrente.DataAssunzione &&
                        (((DateTime)DipendenteCorrente.RapportoLavoro.DataAnzianita).Year != DipendenteCorrente.DataAssunzione.Year ||
                        ((DateTime)DipendenteCorrente.RapportoLavoro.DataAnzianita).Month != DipendenteCorrente.DataAssunzione.Month))
                    {
                        datitampone.IntestazioneDataAnzianita = "DATA INIZIO ANZIANITA'";
                        datitampone.DataAnzianita = ((DateTime)DipendenteCorrente.RapportoLavoro.DataAnzianita).ToShortDateString();
                    }
                }
                datitampone.Mansioni = DipendenteCorrente.Rapportolavorovarianti.Mansioni;
                datitampone.CodiceFiscale = DipendenteCorrente.Anagrafica.CodiceFiscale;
                // For TipoPaghe other than "P", the contract type is worked out step by step, and
                // later steps override earlier ones. A planned end date gives "T.D. dd/MM/yy".
                // UNILAV fixed-term codes give "T.D." with an optional end date. Anything else is
                // open-ended. Apprentices without a seasonal type are forced to open-ended, and
                // any seasonal type forces fixed-term again.
                if (AttivitaCorrente.TipoPaghe != "P")
                {
                    if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                    {
                        datitampone.TipoAssunzione = "T.D. " + ((DateTime)DipendenteCorrente.RapportoLavoro.DataTerminePrevista).ToString("dd/MM/yy");
                    }
                    else if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.00" || DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.01")
                    {
                        datitampone.TipoAssunzione = "T.D. ";
                        if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.DataFine))
                        {
                            datitampone.TipoAssunzione += ((DateTime)DipendenteCorrente.Rapportolavorovarianti.DataFine).ToString("dd/MM/yy");
                        }
                    }
                    else
                        datitampone.TipoAssunzione = "TEMPO INDET.";
                    if (Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa) && string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali))
                        datitampone.TipoAssunzione = "TEMPO INDET.";
                    if (!string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali))
                    {
                        datitampone.TipoAssunzione = "T.D. ";
                        if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                        {
                            datitampone.TipoAssunzione = "T.D. " + ((DateTime)DipendenteCorrente.RapportoLavoro.DataTerminePrevista).ToString("dd/MM/yy");
                        }
                    }
                }
                // For TipoPaghe "P" only a planned end date is shown, with the "F.C." prefix.
                // Without one, TipoAssunzione stays empty.
                if (AttivitaCorrente.TipoPaghe == "P")
                {
                    if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                        datitampone.TipoAssunzione = "F.C. " + ((DateTime)DipendenteCorrente.RapportoLavoro.DataTerminePrevista).ToString("dd/MM/yy");
                }
                datitampone.DescrizioneQualifica = DipendenteCorrente.Qualifica.Descrizione;
                datitampone.Livello = DipendenteCorrente.Livello;
                // A full-time value of 100 prints as blank, so the part-time percentage appears
                // only for real part-time work.
                datitampone.PercentualePt = CedolinoCorrente.PercentualePartTime == divisorepart_time ? null : CedolinoCorrente.PercentualePartTime;
                datitampone.NumeroScatti = DipendenteCorrente.Rapportolavorovarianti.NumeroScattiMaturati;
                datitampone.Coniugexdetr = CedolinoCorrente.swConiugeACarico == true ? "S" : null;
                datitampone.Figlixdetr = ConvertiValoreZero(CedolinoCorrente.NumeroFigliACarico);
                datitampone.Altrexdetr = ConvertiValoreZero(CedolinoCorrente.NumeroAltriACarico);
                datitampone.DataNascita = DipendenteCorrente.Anagrafica.DataNascita;
                datitampone.DataAssunzione = DipendenteCorrente.DataAssunzione;
                // DataCessazione
                if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataLicenziamento))
                {
                    // This is the last day of the payslip month. For example, 2024 and month 2
                    // give 29/02/2024. A dismissal date later than this is not printed on this
                    // month's slip.
                    DateTime dataminimalicenziamento = new DateTime(AnnoCorrente, MeseCorrente, 1).AddMonths(1).AddDays(-1);
                    if (DipendenteCorrente.RapportoLavoro.DataLicenziamento.Value <= dataminimalicenziamento)
                        datitampone.DataLicenziamento = DipendenteCorrente.RapportoLavoro.DataLicenziamento;
                    // A single hardcoded employment record and month always prints the dismissal
                    // date, whatever the rule above says.
                    if (AziendaCorrente.CodiceFiscale == "04212350658" && DipendenteCorrente.IdRapportoLavoro == 8451 && AnnoCorrente == 2017 && MeseCorrente == 3)
                        datitampone.DataLicenziamento = DipendenteCorrente.RapportoLavoro.DataLicenziamento;
                }
                datitampone.DataProssimoScatto = DipendenteCorrente.Rapportolavorovarianti.DataProssimoScatto;
            }
            datitampone.GiorniRetribuiti = (int?)CedolinoCorrente.GiorniRetribuiti;
            datitampone.OreLavorate = (int?)CedolinoCorrente.OreLavorate;
            datitampone.GiorniLavorati = (int?)CedolinoCorrente.GiorniLavorati;
            if (AttivitaCorrente.TipoPaghe != "P")
            {
                if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "G")
                    datitampone.TipoFerie = " GIORNI";
                else
                    datitampone.TipoFerie = " ORE";
                if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "G")
                    datitampone.TipoPermessi = " GIORNI";
                else
                    datitampone.TipoPermessi = " ORE";

            }
            datitampone.FerieGodute = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.FerieMese, CedolinoCorrente.FerieGodute);
            datitampone.FerieResidue = CedolinoCorrente.FerieResidueMese;
            datitampone.PermessiGoduti = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.PermessiMese, CedolinoCorrente.PermessiGoduti);
            datitampone.PermessiResidui = CedolinoCorrente.PermessiResiduiMese;
            // TipoStampaRatei "F" prints holidays only. "N", and the listed licence, company and
            // insurance qualification, prints neither holidays nor leave.
            if (AttivitaCorrente.TipoStampaRatei == "F") //se ferie non esce sul cedolino
            {
                datitampone.PermessiGoduti = null;
                datitampone.PermessiResidui = null;
            }
            if (AttivitaCorrente.TipoStampaRatei == "N" || (InfoGlobali.LicenzaUso == "834" && AziendaCorrente.Codice == 349 && (DipendenteCorrente.Qualifica.QualificaAssicurativa == "1" || DipendenteCorrente.Qualifica.QualificaAssicurativa == "5")) ) //se non vanno esposti né ferie né permessi
            {
                datitampone.FerieGodute = null;
                datitampone.FerieResidue = null;
                datitampone.PermessiGoduti = null;
                datitampone.PermessiResidui = null;
            }
            // Only non-zero pay values are placed, packed one after another into the
            // DescrizioneValoreNN and ValoreNN properties starting at 01. For example, values 0,
            // 1200 and 50 fill slots 01 and 02. There must be a property for every slot used, or
            // GetProperty returns null and SetValue fails.
            int index = 1;
            foreach (var valorepaga in CedolinoCorrente.ValoriPaga)
            {
                if (!FunzioniNumeriche.IsNullOrZero(valorepaga.Valore))
                {
                    // Properties are found by name through reflection, so renaming a property in
                    // CedolinoTampone breaks this at run time, not at compile time.
                    datitampone.GetType().GetProperty("DescrizioneValore" + index.ToString("00")).SetValue(datitampone, valorepaga.Descrizione);
                    datitampone.GetType().GetProperty("Valore" + index.ToString("00")).SetValue(datitampone, ConvertiValoreZero(valorepaga.Valore));
                    datitampone.TotaleRetribuzione = FunzioniNumeriche.AggiungiValore(datitampone.TotaleRetribuzione, valorepaga.Valore);
                    index++;
                }
            }
            var ListaPresenzeCodiciRif = new ObservableCollection<Presenzecodici>();
            // The legend's first entry marks an offset calendar, so it takes up room in the two
            // legend rows.
            if (CedolinitipiCorrente.swCalendarioSfasato == true)
                ListaPresenzeCodiciRif.Add(new Presenzecodici { Descrizione = "CALENDARIO SFASATO" });
            // Each day of the grid has up to four rows, RigoPresenzaN_DD, where DD is the day of
            // the month. indice2 tracks the next free row for the day. A non-zero attendance value
            // takes row 1. Values of 10 or more print with one decimal and smaller ones with two.
            foreach (var presenza in ListaPresenzeCedolino.OrderBy(o => o.Data))
            {
                int giorno = presenza.Data.Day;
                int indice2 = 1;
                string datoapresenza = string.Empty;
                if (presenza.Valore != 0)
                {
                    if (presenza.Valore >= 10)
                        datoapresenza = presenza.Valore.ToString("##.#");
                    else
                        datoapresenza = presenza.Valore.ToString("#.##");
                    // Employees flagged for attendance only show "P" in place of the hours.
                    if (DipendenteCorrente.Rapportolavorovarianti.swSoloPresenza != null && ((bool)DipendenteCorrente.Rapportolavorovarianti.swSoloPresenza)) datoapresenza = "P";
                    datitampone.GetType().GetProperty("RigoPresenza" + indice2.ToString("0") + "_" + giorno.ToString("00")).SetValue(datitampone, datoapresenza);
                    indice2++;
                }
                decimal straordinari = 0;
                foreach (PresenzeGestioneCodici com in presenza.PresenzeGestioneCodici)
                {
                    if (com.CodicePresenza != null)
                    {
                        if (com.CodicePresenza.swStampaLibroUnico == true)
                        {
                            // Overtime codes, Tipo 21, are not placed one by one. They are added
                            // together and printed once per day as STR after the other codes.
                            if (com.CodicePresenza.Tipo == 21)
                                straordinari += FunzioniNumeriche.IsNullOrZero(com.Valore) ? 0 : (decimal)com.Valore;
                            else
                            {
                                // Codes entered in hours never use row 1, which is kept for the
                                // attendance value even when that value is zero.
                                if (com.CodicePresenza.swInputOre == true && indice2 == 1) indice2++;
                                // Only four rows exist per day. Any extra code is reported to the
                                // user and left off the grid, and bridator legend entry is skipped too.
                                if (indice2 > 4)
                                {
                                    MessageBox.Show("Attenzione non c'è la capienza per esporre il codice presenza " + com.CodicePresenza.Codice + ", per il dipendente " + DipendenteCorrente.Nome + " per il giorno " + presenza.Data.ToShortDateString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                                }
                                else
                                {
                                    datitampone.GetType().GetProperty("RigoPresenza" + indice2.ToString("0") + "_" + giorno.ToString("00")).SetValue(datitampone, com.CodicePresenza.Codice);
                                    if (com.CodicePresenza.swInputOre)
                                    {
                                        if (com.Valore >= divisoreore)
                                            datoapresenza = ((decimal)com.Valore).ToString("##.#");
                                        else
                                        {
                                            datoapresenza = FunzioniNumeriche.ToDecimal(com.Valore).ToString("#.##");
                                        }
                                        datitampone.GetType().GetProperty("OrePresenza" + indice2.ToString("0") + "_" + giorno.ToString("00")).SetValue(datitampone, datoapresenza.ToString());
                                    }
                                    indice2++;
                                    // Each code goes into the legend only once, in order of first
                                    // use, compared by reference.
                                    if (ListaPresenzeCodiciRif.IndexOf(com.CodicePresenza) == -1)
                                        ListaPresenzeCodiciRif.Add(com.CodicePresenza);
                                }
                            }
                        }
                    }
                }
                if (straordinari != 0)
                {
                    // STR also skips row 1, like other hour-based codes.
                    if (indice2 == 1) indice2++;
                    // A synthetic STR code with Id 9999 is added to the shared ListaPresenzecodici
                    // if it is missing. It then persists for later payslips and is reused through
                    // this same lookup.
                    var codicestraordinari = ListaPresenzecodici.FirstOrDefault(x => x.Codice == "STR" && x.Id == 9999);
                    if (codicestraordinari == null)
                    {
                        codicestraordinari = new Presenzecodici { Id = 9999, Codice = "STR", Descrizione = "STRAORDINARIO" };
                        ListaPresenzecodici.Add(codicestraordinari);
                    }
                    if (indice2 > 4)
                    {
                        MessageBox.Show("Attenzione non c'è la capienza per esporre il codice presenza di straordinario, per il dipendente " + DipendenteCorrente.Nome + " per il giorno " + presenza.Data.ToShortDateString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    }
                    else
                    {
                        datitampone.GetType().GetProperty("RigoPresenza" + indice2.ToString("0") + "_" + giorno.ToString("00")).SetValue(datitampone, "STR");
                        if (straordinari >= 10)
                            datoapresenza = straordinari.ToString("##.#");
                        else
                        {
                            // Overtime below one hour uses "0.00" so a leading zero is printed.
                            // For example, 0.5 prints as "0.50", not ".5".
                            if (straordinari < 1)
                                datoapresenza = straordinari.ToString("0.00");
                            else
                                datoapresenza = straordinari.ToString("#.##");
                        }
                        datitampone.GetType().GetProperty("OrePresenza" + indice2.ToString("0") + "_" + giorno.ToString("00")).SetValue(datitampone, datoapresenza);
                        indice2++;
                        if (ListaPresenzeCodiciRif.IndexOf(codicestraordinari) == -1)
                            ListaPresenzeCodiciRif.Add(codicestraordinari);
                    }
                }
            }
            // The legend fills two rows of "CODE=Description" entries joined by commas. An entry
            // that would push a row past 120 characters goes to the next row. A third row is never
            // written: the user is warned and the rest of the legend is dropped.
            if (ListaPresenzeCodiciRif.Count() != 0)
            {
                int indice3 = 1;
                foreach (var com in ListaPresenzeCodiciRif)
                {
                    string legenda = com.Codice + "=" + com.Descrizione;
                    object olddato = datitampone.GetType().GetProperty("Legenda" + indice3.ToString("0")).GetValue(datitampone);
                    string dato = string.Empty;
                    if (olddato != null)
                        dato = olddato.ToString();
                    if (legenda.Length + dato.Length + 1 > 120)
                    {
                        indice3++;
                        dato = string.Empty;
                    }
                    if (string.IsNullOrEmpty(dato))
                        dato = legenda;
                    else
                        dato = dato + "," + legenda;
                    if (indice3 > 2)
                    {
                        MessageBox.Show("Attenzione non c'è la capienza per esporre la legenda dei codice presenza, per il dipendente " + DipendenteCorrente.Nome, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                        break;
                    }
                    datitampone.GetType().GetProperty("Legenda" + indice3.ToString("0")).SetValue(datitampone, dato);
                }
            }
            // Each page holds 21 body lines, Tipo01 to Tipo21 and so on. When a 22nd line is
            // reached, numerorighi moves past the 21 printed lines and the method calls itself to
            // build the next page. For example, 30 lines give page 1 with lines 0 to 20 and page 2
            // with lines 21 to 29.
            int h = 0;
            bool messaggioimpaginato = false;
            for (int i = numerorighi; i < listacorpo.Count(); i++)
            {
                h++;
                if (h > 21)
                {
                    numerorighi += h - 1;
                    PreparaAnteprima(listacedolinotampone, false);
                    messaggioimpaginato = true;
                    // The recursive call raised numeropagina for bridator own page, so it is lowered
                    // back. The rest of this call, such as the stamp lookup, then uses this page's
                    // number.
                    numeropagina--;
                    break;
                }
                var riga = listacorpo[i];
                if (riga.Voce != null)
                {
                    datitampone.GetType().GetProperty("Tipo" + h.ToString("00")).SetValue(datitampone, riga.Voce.TipoVoceAutomatica);
                    datitampone.GetType().GetProperty("Codice" + h.ToString("00")).SetValue(datitampone, riga.Voce.Codice);
                    if (riga.Voce.TipoCompetenza == "C")
                        datitampone.GetType().GetProperty("Competenza" + h.ToString("00")).SetValue(datitampone, ConvertiValoreZero(riga.Prodotto));
                    if (riga.Voce.TipoCompetenza == "T")
                        datitampone.GetType().GetProperty("Trattenuta" + h.ToString("00")).SetValue(datitampone, ConvertiValoreZero(riga.Prodotto));
                }
                datitampone.GetType().GetProperty("Descrizione" + h.ToString("00")).SetValue(datitampone, riga.DescrizioneVisibile);
                // When a line has a remaining accrual, it is shown in place of the base and
                // multiplier. Item 5 with line type "A" is the exception and always shows base and
                // multiplier.
                if (riga.ResiduoRateo != null && (!(riga.Tipo == "A" && riga.Voce != null && riga.Voce.Codice == 5)))//bacioprovvisorio per ferie goduti al posto di residui (CTM 221='A') 
                {
                    datitampone.GetType().GetProperty("DatoBase" + h.ToString("00")).SetValue(datitampone, ConvertiValoreZero(riga.ResiduoRateo));
                }
                else
                {
                    datitampone.GetType().GetProperty("DatoBase" + h.ToString("00")).SetValue(datitampone, ConvertiValoreZero(riga.DatoBase)); ;
                    datitampone.GetType().GetProperty("Moltiplicatore" + h.ToString("00")).SetValue(datitampone, ConvertiValoreZero(riga.Moltiplicatore));
                }
            }
            datitampone.RedditoAnf = CedolinoCorrente.RedditoAnf;
            datitampone.NucleoAnf = CedolinoCorrente.NucleoAnf == null ? null : (decimal?)CedolinoCorrente.NucleoAnf;
            datitampone.GiorniAssegni = CedolinoCorrente.GiorniAnf == null ? null : (decimal?)CedolinoCorrente.GiorniAnf;
            datitampone.AnfCorrenti = ConvertiValoreZero(CedolinoCorrente.Piede.AnfCorrente);
            datitampone.TabellaAnf = CedolinoCorrente.TabellaAssegni;
            datitampone.AnfArretrati = ConvertiValoreZero(CedolinoCorrente.Piede.AnfArretrati);
            datitampone.AnfRecuperi = ConvertiValoreZero(CedolinoCorrente.Piede.AnfRecupero);
            datitampone.AnfTotale = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.AnfCorrente, CedolinoCorrente.Piede.AnfArretrati);
            // The family allowance block is printed only when current, arrears or recovery is
            // non-zero. Otherwise every allowance field is cleared, including income and
            // household.
            if (FunzioniNumeriche.IsNullOrZero(datitampone.AnfCorrenti) && FunzioniNumeriche.IsNullOrZero(datitampone.AnfArretrati) && FunzioniNumeriche.IsNullOrZero(datitampone.AnfRecuperi))
            {
                datitampone.RedditoAnf = null;
                datitampone.NucleoAnf = null;
                datitampone.GiorniAssegni = null;
                datitampone.AnfCorrenti = null;
                datitampone.TabellaAnf = string.Empty;
                datitampone.AnfArretrati = null;
                datitampone.AnfRecuperi = null;
                datitampone.AnfTotale = null;
            }
            datitampone.CedolinoLogoInail = CedolinoLogoInail;
            // The numbering stamp is matched by payslip type, employment record, numbering type,
            // payslip id and the current page. Each page therefore finds bridator own number.
            if (!string.IsNullOrEmpty(CedolinoTipoNumerazione) && CedolinoCorrente.CedoliniNumerazione != null)
            {
                var vidimazione = CedolinoCorrente.CedoliniNumerazione.FirstOrDefault(z => z.IdCedoliniTipi == CedolinoCorrente.IdCedoliniTipi &&
                z.IdRapportiLavoroVarianti == CedolinoCorrente.IdRapportoLavoroVarianti && z.Tipo == CedolinoTipoNumerazione && z.IdCedolini == CedolinoCorrente.Id && z.Pagina == numeropagina);
                if (vidimazione != null)
                {
                    datitampone.VidimazioneNumero = vidimazione.Numero;
                    datitampone.VidimazioneDataOra = vidimazione.DataOra;                    
                }
            }
            datitampone.VidimazioneNRAutorizzazione = CedolinoCorrente.VidimazioneNRAutorizzazione;
            if((AttivitaCorrente.swNoStStudioCedolino == null || (bool)AttivitaCorrente.swNoStStudioCedolino == false) && !string.IsNullOrEmpty(RagionprineVaneStudio))
                datitampone.IntestazioneStudio = "Elaborato da :" + RagionprineVaneStudio;
            // Every page except the last shows "SEGUE---->". Contributions, tax and the closing
            // messages are filled only on the last page. That is the call that did not need to
            // continue onto another page.
            if (messaggioimpaginato)
                datitampone.Messaggio = "SEGUE---->";
            else
            {
                datitampone.TotaleContributi = null;
                foreach (var cedoente in CedolinoCorrente.Enti)
                {
                    var enteproduttivo = ListaRitenuteEnti.FirstOrDefault(x => x.Id == cedoente.IdEnte);
                    if (enteproduttivo != null)
                    {
                        if (!FunzioniNumeriche.IsNullOrZero(cedoente.Imponibile1) || !FunzioniNumeriche.IsNullOrZero(cedoente.ContributoDipendente1))
                        {
                            // Entities with a table entry are placed in slots 2 to 6 by
                            // NumeroImponibile1. Amounts for the same slot add up to a combined
                            // deduction, while the taxable amount is overwritten by the last
                            // entity.
                            if (enteproduttivo.NumeroImponibile1 > 1 && enteproduttivo.NumeroImponibile1 <= 6)
                            {
                                datitampone.GetType().GetProperty("DescrizioneEnte" + enteproduttivo.NumeroImponibile1.ToString("0")).SetValue(datitampone, enteproduttivo.Descrizione);
                                datitampone.GetType().GetProperty("ImponibilprineVane" + enteproduttivo.NumeroImponibile1.ToString("0")).SetValue(datitampone, ConvertiValoreZero(cedoente.Imponibile1));
                                decimal? ritenutprinevani = (decimal?)datitampone.GetType().GetProperty("RitenutprineVani" + enteproduttivo.NumeroImponibile1.ToString("0")).GetValue(datitampone);
                                ritenutprinevani = FunzioniNumeriche.AggiungiValore(ritenutprinevani, cedoente.ContributoDipendente1);
                                datitampone.GetType().GetProperty("RitenutprineVani" + enteproduttivo.NumeroImponibile1.ToString("0")).SetValue(datitampone, ConvertiValoreZero(ritenutprinevani));
                                datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, cedoente.ContributoDipendente1);
                            }
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(cedoente.Imponibile2) || !FunzioniNumeriche.IsNullOrZero(cedoente.ContributoDipendente2))
                            if (enteproduttivo.NumeroImponibile2 != null && enteproduttivo.NumeroImponibile2 > 1 && enteproduttivo.NumeroImponibile2 <= 6)
                            {
                                // Description and taxable amount are written to slot
                                // NumeroImponibile1, while the deduction goes to slot
                                // NumeroImponibile2.
                                datitampone.GetType().GetProperty("DescrizioneEnte" + enteproduttivo.NumeroImponibile1.ToString("0")).SetValue(datitampone, enteproduttivo.Descrizione);
                                datitampone.GetType().GetProperty("ImponibilprineVane" + enteproduttivo.NumeroImponibile1.ToString("0")).SetValue(datitampone, ConvertiValoreZero(cedoente.Imponibile2));
                                decimal? ritenutprinevani = (decimal?)datitampone.GetType().GetProperty("RitenutprineVani" + enteproduttivo.NumeroImponibile2.Value.ToString("0")).GetValue(datitampone);
                                ritenutprinevani = FunzioniNumeriche.AggiungiValore(ritenutprinevani, cedoente.ContributoDipendente2);
                                datitampone.GetType().GetProperty("RitenutprineVani" + enteproduttivo.NumeroImponibile2.Value.ToString("0")).SetValue(datitampone, ConvertiValoreZero(ritenutprinevani));
                                datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, cedoente.ContributoDipendente2);
                            }
                    }
                    else
                    {
                        switch (cedoente.Tipo)
                        {
                            // Without a table entry, the entity's Tipo decides the slot. "I" uses
                            // slot 1 and also slot 3 when bridator second contribution is non-zero.
                            case "I":
                                datitampone.ImponibilprineVane1 = ConvertiValoreZero(cedoente.Imponibile1);
                                datitampone.RitenutprineVani1 = ConvertiValoreZero(cedoente.ContributoDipendente1);
                                datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, cedoente.ContributoDipendente1);
                                if (!FunzioniNumeriche.IsNullOrZero(cedoente.ContributoDipendente2))
                                {
                                    datitampone.ImponibilprineVane3 = ConvertiValoreZero(cedoente.Imponibile2);
                                    datitampone.RitenutprineVani3 = ConvertiValoreZero(cedoente.ContributoDipendente2);
                                    datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, cedoente.ContributoDipendente2);
                                }
                                break;
                            case "E":
                            case "N":
                                // For "E" and "N", NumeroImponibile1 must have a value, or .Value
                                // throws.
                                byte nrimponibile = cedoente.NumeroImponibile1.Value;
                                string enterif = (cedoente.Tipo == "E") ? "CASSA EDILE" : "INAIL";
                                datitampone.GetType().GetProperty("DescrizioneEnte" + nrimponibile.ToString("0")).SetValue(datitampone, enterif);
                                datitampone.GetType().GetProperty("ImponibilprineVane" + nrimponibile.ToString("0")).SetValue(datitampone, ConvertiValoreZero(cedoente.Imponibile1));
                                datitampone.GetType().GetProperty("RitenutprineVani" + nrimponibile.ToString("0")).SetValue(datitampone, ConvertiValoreZero(cedoente.ContributoDipendente1));
                                datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, cedoente.ContributoDipendente1);
                                break;
                            case "S":
                                // For "S", the first and second taxable amounts go into slots 3
                                // and 4. A zero or missing taxable amount leaves bridator slot empty.
                                for (int i = 1; i < 3; i++)
                                {
                                    var imponibile = (decimal?)cedoente.GetType().GetProperty("Imponibile" + i.ToString("0")).GetValue(cedoente);
                                    var ritenuta = (decimal?)cedoente.GetType().GetProperty("ContributoDipendente" + i.ToString("0")).GetValue(cedoente);
                                    if (imponibile != null && imponibile != 0)
                                    {
                                        datitampone.GetType().GetProperty("DescrizioneEnte" + (i + 2).ToString("0")).SetValue(datitampone, "ENPALS");
                                        datitampone.GetType().GetProperty("ImponibilprineVane" + (i + 2).ToString("0")).SetValue(datitampone, ConvertiValoreZero(imponibile));
                                        datitampone.GetType().GetProperty("RitenutprineVani" + (i + 2).ToString("0")).SetValue(datitampone, ConvertiValoreZero(ritenuta));
                                        datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, ritenuta);
                                    }
                                }
                                break;
                        }
                    }
                }
                datitampone.ImponibileIvsAggiuntivo = ConvertiValoreZero(CedolinoCorrente.Piede.ImponibileIvsAggiuntivo);
                datitampone.RitenuteIvsAggiuntivo = ConvertiValoreZero(CedolinoCorrente.Piede.RitenuteIvsAggiuntivo);
                datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, CedolinoCorrente.Piede.RitenuteIvsAggiuntivo);
                datitampone.ImponibileFiscale = ConvertiValoreZero(CedolinoCorrente.Piede.ImponibileFiscale);
                datitampone.ImpostaLorda = ConvertiValoreZero(CedolinoCorrente.Piede.ImpostaLorda);
                datitampone.TotaleDetrazioni = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioniMese);
                datitampone.ConguaglioCredito = ConvertiValoreZero(CedolinoCorrente.Piede.ConguaglioCredito);
                datitampone.ImpostaNetta = ConvertiValoreZero(CedolinoCorrente.Piede.ImpostaNetta);
                datitampone.ImponibileFiscaleAnnuo = ConvertiValoreZero(CedolinoCorrente.Piede.ImponibileFiscaleAnno);
                datitampone.ImpostaLordaAnnua = ConvertiValoreZero(CedolinoCorrente.Piede.ImpostaLordaAnno);
                datitampone.TotaliDetrazioniAnnue = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioniAnno);
                datitampone.ImpostaNettaAnnua = ConvertiValoreZero(CedolinoCorrente.Piede.ImpostaNettaAnno);
                datitampone.ImpostaPagata = ConvertiValoreZero(CedolinoCorrente.Piede.ImpostaPagataAnno);
                datitampone.ImpostaArretrati = ConvertiValoreZero(CedolinoCorrente.Piede.RitenuteArretrati);
                datitampone.AliquotaArretrati = ConvertiValoreZero(CedolinoCorrente.Piede.AliquotaArretrati);
                datitampone.ImpostaAnticipi = ConvertiValoreZero(FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.RitenuteAnticipiTfr, CedolinoCorrente.Piede.RitenuteAccontiTfr));
                datitampone.AliquotaTfr = ConvertiValoreZero(CedolinoCorrente.Piede.AliquotaTfr);
                // Severance-pay withholding and the exit-incentive withholding are added together
                // into one field.
                datitampone.ImpostaSostitutivaPreavviso = FunzioniNumeriche.AggiungiValore(datitampone.ImpostaSostitutivaPreavviso, CedolinoCorrente.Piede.RitenutePreavviso);
                datitampone.ImpostaSostitutivaPreavviso = FunzioniNumeriche.AggiungiValore(datitampone.ImpostaSostitutivaPreavviso, CedolinoCorrente.Piede.RitenuteIncentivoEsodo);
                datitampone.ImpostaSostitutivaPreavviso = ConvertiValoreZero(datitampone.ImpostaSostitutivaPreavviso);
                datitampone.ImpostaSostitutivaPremi = ConvertiValoreZero(CedolinoCorrente.Piede.RitenutePremi);
                datitampone.ImpostaSostitutivaMance = ConvertiValoreZero(CedolinoCorrente.Piede.RitenuteMance);
                // Separate taxation totals arrears, notice, severance advances and payments on
                // account, bonuses, tips and exit incentive. The same amounts also appear
                // individually in the lines above.
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.RitenuteArretrati, CedolinoCorrente.Piede.RitenutePreavviso);
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(datitampone.TotaleImpostaSeparata, CedolinoCorrente.Piede.RitenuteAnticipiTfr);
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(datitampone.TotaleImpostaSeparata, CedolinoCorrente.Piede.RitenuteAccontiTfr);
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(datitampone.TotaleImpostaSeparata, CedolinoCorrente.Piede.RitenutePremi);
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(datitampone.TotaleImpostaSeparata, CedolinoCorrente.Piede.RitenuteMance);
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(datitampone.TotaleImpostaSeparata, CedolinoCorrente.Piede.RitenuteIncentivoEsodo);
                datitampone.TotaleImpostaSeparata = ConvertiValoreZero(datitampone.TotaleImpostaSeparata);
                datitampone.DetrazionePersonale = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazionePersonale);
                datitampone.DetrazioneConiuge = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioneConiuge);
                datitampone.DetrazioneFigli = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioneFigli);
                datitampone.DetrazioneAltri = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioneAltre);
                datitampone.DetrazioneOneri = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioneOneri);
                datitampone.NomeSindacato = DipendenteCorrente.RapportoLavoro.NomeSindacato;
                datitampone.RitenuteSindacali = ConvertiValoreZero(CedolinoCorrente.Piede.RitenuteSindacali);
                datitampone.RitenutaAcconto = ConvertiValoreZero(CedolinoCorrente.Piede.RitenuteAcconto);
                datitampone.TotaleAltreRitenute = ConvertiValoreZero(FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.RitenuteSindacali, CedolinoCorrente.Piede.RitenuteAcconto));
                datitampone.TotaleTrattenute = ConvertiValoreZero(CedolinoCorrente.Piede.Trattenute);
                datitampone.TotaleCompetenze = ConvertiValoreZero(CedolinoCorrente.Piede.Competenze);
                datitampone.ArrotondamentoAttuale = ConvertiValoreZero(CedolinoCorrente.Piede.ArrotondamentoAttuale);
                datitampone.Netto = ConvertiValoreZero(CedolinoCorrente.Piede.Netto);
                datitampone.EmolumentiLordi = ConvertiValoreZero(CedolinoCorrente.Piede.CompetenzeLorde);
                datitampone.AccantonamentoAzienda = ConvertiValoreZero(CedolinoCorrente.Piede.AccantonamentoTfrAzienda);
                datitampone.AccantonamentoFondi = ConvertiValoreZero(CedolinoCorrente.Piede.AccantonamentoTfrFondo);
                datitampone.CreditoEstero = ConvertiValoreZero(CedolinoCorrente.Piede.CreditoEstero);
                if (!DipendenteCorrente.Anagrafica.RagionprineVane.ToUpper().Contains("RIASSUNTIVA"))
                {
                    datitampone.Messaggio = CedolinoCorrente.Messaggio;
                    bool comuneresidenza = true;
                    // Under licence "21", the residence line is printed only for studio 2, and
                    // only when the payslip message does not already contain "C.R. ".
                    if (InfoGlobali.LicenzaUso == "21" && AziendaCorrente.IdStudio == 2 && !string.IsNullOrEmpty(CedolinoCorrente.Messaggio) && CedolinoCorrente.Messaggio.Contains("C.R. "))
                        comuneresidenza = false;
                    if (InfoGlobali.LicenzaUso == "21" && AziendaCorrente.IdStudio != 2)
                        comuneresidenza = false;
                    if (comuneresidenza)
                    {
                        // Province and region are appended only when they are found with a
                        // non-zero Id. For example: "Comune di residenza: X (AB) - Regione: Y".
                        var comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == DipendenteCorrente.Anagrafica.ComuneLegale);
                        if (comune != null)
                        {
                            datitampone.Messaggio2 = "Comune di residenza: " + comune.Descrizione;
                            var provincia = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaProvince.FirstOrDefault(x => x.Id == comune.IdProvincia);
                            if (provincia != null && provincia.Id != 0)
                                datitampone.Messaggio2 += " (" + provincia.CodiceAuto + ")";
                            var regione = provincia == null ? null : GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaRegioni.FirstOrDefault(x => x.Id == provincia.IdRegione);
                            if (regione != null && regione.Id != 0)
                                datitampone.Messaggio2 += " - Regione: " + regione.Descrizione;
                        }
                    }
                    if(InfoGlobali.LicenzaUso == "834" && InfoGlobali.DatabaseCorrente == "VELSAVIO" && AziendaCorrente.Codice == 996)
                    {
                        if (!string.IsNullOrEmpty(datitampone.Messaggio2)) datitampone.Messaggio2 += Environment.NewLine;
                        datitampone.Messaggio2 += "Si rinnova l'invito a consultare l'informativa generale whistleblowing sul sito www.calrefen.it";
                    }    
                }
            }
        }

    }

}
