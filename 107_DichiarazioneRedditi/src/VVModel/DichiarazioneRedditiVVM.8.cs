/*
 * Builds fixed-width text records for an income/VAT return and collects the amounts that go into
 * them. CalcoloDati740 is the entry point: it loads balances, starts a fresh DatiRedditi
 * collection, runs the value calculation, writes the output file and closes it. The AggiornaDati*
 * helpers add amounts into DatiRedditi, one entry per activity and position, and
 * AggiornaValoriRedditi then writes those entries into a record line at their positions.
 * CreaIva_vp separately writes one 179-character line per periodic VAT liquidation.
 */
using Controlli;
using DichiarazioneRedditi.DataAccess;
using DichiarazioneRedditi.Model;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System;
using System.IO;

namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM : INotifyPropertyChanged
    {
        #region Stampa
        /// <summary>
        /// Writes one 179-character line per periodic VAT liquidation of the current year. Each
        /// field goes at the position that the matching VP* voce defines for Esercizio.
        /// </summary>
        void CreaIva_vp(StreamWriter sw)
        {
            // Adds a step marker to the progress log in CalcoloPassaggio.
            CalcoloPassaggio += "Iva_ap - liquidazioni iva periodica" + Environment.NewLine;
            var riga = string.Empty;

            //verifico il tipo di liquidazione e le quadratura degli importi
            var itemattivita = ListaAttivita.First();
            // Periodicity and fourth-quarter payment settings come from the first activity's data
            // for Esercizio. They drive both the liquidation query and the filter below.
            var datiannuali = itemattivita.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);

            // Replaces ListaLiquidazioniIva, so the lines written reflect only this call's query.
            ListaLiquidazioniIva = LiquidazioneIva.GetLiquidazioneIva(Esercizio, datiannuali.PeriodicitaIva, datiannuali.VersamentoIVTrimestre);

            // Only the years 2019–2024 produce lines; any other Esercizio writes nothing to sw.
            switch (Esercizio)
            {
                case 2024:
                case 2023:
                case 2022:
                case 2021:
                case 2020:
                case 2019:
                    foreach (var item in ListaLiquidazioniIva)
                    {
                        // Month 13 holds the yearly summary, not a period, so it gets no line.
                        if (item.Mese == 13)
                        {//riepilogo anno
                            continue;
                        }
                        // With swVP set, only the closing periods are written: quarter 5 for
                        // quarterly filers, or months 10–12 for monthly filers.
                        if ((swVP && ((datiannuali.PeriodicitaIva == "T" && item.Trimestre != 5) || (datiannuali.PeriodicitaIva == "M" && item.Mese < 10))))
                        {
                            continue;
                        }

                        // Starts each record as 179 spaces so that every later insertion lands on
                        // a fixed column.
                        riga = string.Concat(Enumerable.Repeat(" ", 179));
                        // The company fiscal code takes 16 characters at position 4, and a "0"
                        // flag takes 1 character at position 21.
                        riga = FunzioniStringhe.InserimentoValore(riga, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
                        riga = FunzioniStringhe.InserimentoValore(riga, "0", 1, 21);

                        //IV01 mese
                        //IV02 trimestre
                        var voce = ListaVociRedditi.First(x => x.Codice == "VP1a");
                        var voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        // The month and quarter share the VP1a voce: the month goes at its
                        // position, the quarter 2 characters later and the subcontracting "X" 4
                        // characters later. Null or zero values leave their field blank.
                        if (!FunzioniNumeriche.IsNullOrZero(item.MeseLiquidazione)) riga = FunzioniStringhe.InserimentoValore(riga, item.MeseLiquidazione.Value.ToString("00"), 2, voceanno.PosizioneRigoImporto);
                        if (!FunzioniNumeriche.IsNullOrZero(item.Trimestre))
                        {
                            if (item.Trimestre == 5)
                            {
                                // Quarter 5 is written as "05" in the quarter field.
                                riga = FunzioniStringhe.InserimentoValore(riga, "05", 2, voceanno.PosizioneRigoImporto + 2);
                            }
                            else
                            {
                                riga = FunzioniStringhe.InserimentoValore(riga, item.Trimestre.Value.ToString("00"), 2, voceanno.PosizioneRigoImporto + 2);
                            }
                        }
                        if (item.swSubforniture == true) riga = FunzioniStringhe.InserimentoValore(riga, "X", 1, voceanno.PosizioneRigoImporto + 4);
                        //VP2 acquisti
                        //VP3 vendite
                        voce = ListaVociRedditi.First(x => x.Codice == "VP2");
                        voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        // Each amount uses "############.00" and is left-padded to 15 characters,
                        // with a comma separator turned into a dot. For example, 1234.5 becomes
                        // "1234.50" with 8 leading spaces, and zero becomes ".00".
                        riga = FunzioniStringhe.InserimentoValore(riga, FunzioniStringhe.PadLeft(FunzioniNumeriche.ToDecimal(item.VP2OperazioniAttive).ToString("############.00"), 15).Replace(",", "."), 15, voceanno.PosizioneRigoImporto);
                        voce = ListaVociRedditi.First(x => x.Codice == "VP3");
                        voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        riga = FunzioniStringhe.InserimentoValore(riga, FunzioniStringhe.PadLeft(FunzioniNumeriche.ToDecimal(item.VP3OperazioniPassive).ToString("############.00").Replace(",", "."), 15), 15, voceanno.PosizioneRigoImporto);

                        //IV06 iva esigibile
                        //IV07 iva detratta
                        voce = ListaVociRedditi.First(x => x.Codice == "VP4");
                        voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        riga = FunzioniStringhe.InserimentoValore(riga, FunzioniStringhe.PadLeft(FunzioniNumeriche.ToDecimal(item.VP4IvaEsigibile).ToString("############.00").Replace(",", "."), 15), 15, voceanno.PosizioneRigoImporto);
                        voce = ListaVociRedditi.First(x => x.Codice == "VP5");
                        voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        riga = FunzioniStringhe.InserimentoValore(riga, FunzioniStringhe.PadLeft(FunzioniNumeriche.ToDecimal(item.VP5IvaDetratta).ToString("############.00").Replace(",", "."), 15), 15, voceanno.PosizioneRigoImporto);

                        //IV09 debito
                        //IV10 credito
                        voce = ListaVociRedditi.First(x => x.Codice == "VP7");
                        voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        riga = FunzioniStringhe.InserimentoValore(riga, FunzioniStringhe.PadLeft(FunzioniNumeriche.ToDecimal(item.VP7DebitoPeriodoPrecedente).ToString("############.00").Replace(",", "."), 15), 15, voceanno.PosizioneRigoImporto);
                        voce = ListaVociRedditi.First(x => x.Codice == "VP8");
                        voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        riga = FunzioniStringhe.InserimentoValore(riga, FunzioniStringhe.PadLeft(FunzioniNumeriche.ToDecimal(item.VP8CreditoPeriodoPrecedente).ToString("############.00").Replace(",", "."), 15), 15, voceanno.PosizioneRigoImporto);

                        //IV11 credito anno precedente
                        voce = ListaVociRedditi.First(x => x.Codice == "VP9");
                        voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        riga = FunzioniStringhe.InserimentoValore(riga, FunzioniStringhe.PadLeft(FunzioniNumeriche.ToDecimal(item.VP9CreditoAnnoPrecedente).ToString("############.00").Replace(",", "."), 15), 15, voceanno.PosizioneRigoImporto);

                        //IV12 versamenti auto UE
                        voce = ListaVociRedditi.First(x => x.Codice == "VP10");
                        voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        riga = FunzioniStringhe.InserimentoValore(riga, FunzioniStringhe.PadLeft(FunzioniNumeriche.ToDecimal(item.VP10VersamentiAutoUE).ToString("############.00").Replace(",", "."), 15), 15, voceanno.PosizioneRigoImporto);

                        //IV13 crediti di imposta
                        voce = ListaVociRedditi.First(x => x.Codice == "VP11");
                        voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        riga = FunzioniStringhe.InserimentoValore(riga, FunzioniStringhe.PadLeft(FunzioniNumeriche.ToDecimal(item.VP11CreditiImposta).ToString("############.00").Replace(",", "."), 15), 15, voceanno.PosizioneRigoImporto);

                        //IV19 crediti di imposta
                        //IV20 acconto dovuto
                        voce = ListaVociRedditi.First(x => x.Codice == "VP13");
                        voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                        // The advance method is a single digit written one character before the
                        // VP13 amount field.
                        if (!FunzioniNumeriche.IsNullOrZero(item.MetodoAcconto)) riga = FunzioniStringhe.InserimentoValore(riga, item.MetodoAcconto.Value.ToString("0"), 1, voceanno.PosizioneRigoImporto - 1);
                        riga = FunzioniStringhe.InserimentoValore(riga, FunzioniStringhe.PadLeft(FunzioniNumeriche.ToDecimal(item.VP13AccontoDovuto).ToString("############.00").Replace(",", "."), 15), 15, voceanno.PosizioneRigoImporto);

                        // PadRight keeps every line exactly 179 characters wide.
                        sw.WriteLine(FunzioniStringhe.PadRight(riga, 179));

                    }
                    break;
            }



        }
        /// <summary>
        /// Copies each DatiRedditi entry of the given activity into riga at its stored Posizione,
        /// with NumeroCifre characters, and returns the updated line.
        /// </summary>
        string AggiornaValoriRedditi(Aziendeattivita attivita, string riga)
        {

            foreach (var item in DatiRedditi.Where(x => x.IdAttivita == attivita.Id))
            {
                var voce = ListaVociRedditi.First(x => x.Id == item.IdVoce);
                var voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                // When the voce has no row for Esercizio, the row with Esercizio 0 is used
                // instead. First throws if neither exists.
                if (voceanno == null) voceanno = voce.ListaEsercizi.First(x => x.Esercizio == 0);

                // Zero or null values are skipped, so their positions keep whatever riga already
                // holds.
                if (!FunzioniNumeriche.IsNullOrZero(item.Valore))
                {
                    var stringavalore = string.Empty;
                    var formatovalore = string.Empty;
                    if (voce.Codice.StartsWith("VH") == true)
                    {//sono cemtinaia di euro
                        // VH voci keep two decimals. Note that the rounding is stored back into
                        // item.Valore, not only applied to the text.
                        item.Valore = FunzioniNumeriche.Arrotonda(item.Valore, 2);
                        formatovalore = "############.00;-############.00";
                    }
                    else
                    {
                        item.Valore = FunzioniNumeriche.Arrotonda(item.Valore, 0);
                        // Other voci are rounded to whole units. The negative pattern has one '#'
                        // fewer so that the minus sign fits in the width: with NumeroCifre 11, the
                        // positive pattern is 11 '#' and the negative is "-" followed by 10 '#'.
                        formatovalore = string.Concat(Enumerable.Repeat<string>("#", voce.NumeroCifre)) + ";" + "-" + string.Concat(Enumerable.Repeat<string>("#", voce.NumeroCifre - 1));
                    }
                    // On tab 0 the signed value is printed; on other tabs the absolute value is
                    // printed.
                    if (NumeroTabControl == 0)
                        stringavalore = FunzioniStringhe.PadLeft(item.Valore.ToString(formatovalore), voce.NumeroCifre);
                    else
                    {
                        stringavalore = FunzioniStringhe.PadLeft(FunzioniNumeriche.Arrotonda(Math.Abs(item.Valore), 2).ToString(formatovalore), voce.NumeroCifre);
                    }
                    // Turns a comma decimal separator into the dot used in the record.
                    stringavalore = stringavalore.Replace(",", ".");
                    riga = FunzioniStringhe.InserimentoValore(riga, stringavalore, voce.NumeroCifre, item.Posizione);
                }
            }
            return riga;
        }
        void AggiornaDatiAliquota(Aziendeattivita itema, string quadro, string registro, decimal? aliquota, decimal? imponibile, decimal? imposta)
        {
            // Takes the first voce that matches quadro, registro and aliquota; a null registro
            // matches any registro. Only a row for exactly Esercizio is accepted here, with no
            // fallback to 0.
            var voce = ListaVociRedditi.FirstOrDefault(x => x.Quadro == quadro && (registro == null || x.Registro == registro) && x.Aliquota == aliquota);

            if (voce != null)
            {
                var voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                if (voceanno != null) AggiornaDatiIva(itema.Id, voce, voceanno, imponibile, imposta);
            }
        }
        /// <summary>
        /// Like AggiornaDatiAliquota, but the caller supplies the voce; a null voce or a missing
        /// year row does nothing.
        /// </summary>
        void AggiornaDatiVoce(Aziendeattivita itema, Vociredditi voce, decimal? imponibile, decimal? imposta)
        {
            if (voce != null)
            {
                var voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                if (voceanno != null) AggiornaDatiIva(itema.Id, voce, voceanno, imponibile, imposta);
            }
        }
        /// <summary>
        /// Adds imponibile and imposta to every voce linked to the VAT code through ListaRaccordi.
        /// An empty quadro, registro or modello means no filter on that field.
        /// </summary>
        void AggiornaDatiAltriRighi(Aziendeattivita itema, int? idscheda, LibreriaContabilita.Model.Codiciiva codiva, string modello, string quadro, string registro, decimal? imponibile, decimal? imposta)
        {
            /* ignoro quadro
             * verifico se la voce ha un tipo importo impossibile/imposta dare errore
             */
            if (codiva != null)
            {
                foreach (var item in ListaRaccordi.Where(x => x.CodiceIva == codiva.Codice))
                {
                    var voce = ListaVociRedditi.First(x => x.Id == item.IdVoceReddito);
                    if ((string.IsNullOrEmpty(quadro) || voce.Quadro == quadro) && (string.IsNullOrEmpty(registro) || voce.Registro == registro))
                    {
                        // Takes the first row that is either for Esercizio or generic (0), in list
                        // order, so a generic row listed first wins over the row for the year.
                        var voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio || x.Esercizio == 0);
                        if (voceanno != null && (string.IsNullOrEmpty(modello) || voceanno.Quadro == modello))
                        {
                            // The taxable amount always goes to the amount position; imponibile
                            // must have a value here. The tax also goes to its own position, but
                            // only when the row defines one.
                            AggiornaDatiModiva(itema.Id, voce.Id, voceanno.PosizioneRigoImporto, imponibile.Value, 2);
                            if (!FunzioniNumeriche.IsNullOrZero(imposta) && !FunzioniNumeriche.IsNullOrZero(voceanno.PosizioneRigoImposta))
                                AggiornaDatiModiva(itema.Id, voce.Id, voceanno.PosizioneRigoImposta.Value, imposta.Value, 2);
                        }
                    }
                }
            }

        }
        /// <summary>
        /// TipoImportoIva picks what goes to the amount position: "I" the taxable amount, "V" the
        /// tax, "T" their sum. Independently, the tax also goes to PosizioneRigoImposta when that
        /// is set.
        /// </summary>
        void AggiornaDatiIva(int idattivita, Vociredditi voce, Vociredditiesercizio voceanno, decimal? imponibile, decimal? imposta)
        {
            //true imponibile
            if (!FunzioniNumeriche.IsNullOrZero(imponibile)
                && !FunzioniNumeriche.IsNullOrZero(voceanno.PosizioneRigoImporto)
                && voce.TipoImportoIva == "I")
                AggiornaDatiModiva(idattivita, voce.Id, voceanno.PosizioneRigoImporto, imponibile.Value, 2);
            //true imposta
            if (!FunzioniNumeriche.IsNullOrZero(imposta)
                && !FunzioniNumeriche.IsNullOrZero(voceanno.PosizioneRigoImporto)
                && voce.TipoImportoIva == "V")
                AggiornaDatiModiva(idattivita, voce.Id, voceanno.PosizioneRigoImporto, imposta.Value, 2);

            //true totale
            var totale = FunzioniNumeriche.ToDecimal(imponibile) + FunzioniNumeriche.ToDecimal(imposta);
            // Nulls count as 0 in the total. For example, imponibile 1000 and imposta 220 on a "T"
            // voce add 1220 at the amount position, and 220 more at the tax position if one is
            // defined.
            if (totale != 0
                && !FunzioniNumeriche.IsNullOrZero(voceanno.PosizioneRigoImporto)
                && voce.TipoImportoIva == "T")
                AggiornaDatiModiva(idattivita, voce.Id, voceanno.PosizioneRigoImporto, totale, 2);

            //posizione dell'imposta opzionale
            if (!FunzioniNumeriche.IsNullOrZero(imposta) && !FunzioniNumeriche.IsNullOrZero(voceanno.PosizioneRigoImposta))
                AggiornaDatiModiva(idattivita, voce.Id, voceanno.PosizioneRigoImposta.Value, imposta.Value, 2);

        }
        /// <summary>
        /// Adds a non-zero value into the entry for this activity and position, creating the entry
        /// on first use. Entries are keyed by position alone, so a later voce at the same position
        /// adds into the same entry and keeps the first IdVoce.
        /// </summary>
        void AggiornaDatiModiva(int idattivita, int idvoce, int posizione, decimal valore, int decimali)
        {
            if (valore != 0)
            {
                var itemricerca = DatiRedditi.FirstOrDefault(x => x.IdAttivita == idattivita && x.Posizione == posizione);
                if (itemricerca == null)
                {
                    //bisogna aggiungerla
                    itemricerca = new DatiRedditi
                    {
                        IdAttivita = idattivita,
                        IdVoce = idvoce,
                        Posizione = posizione
                    };
                    DatiRedditi.Add(itemricerca);
                }
                // With decimali 0 the value is truncated toward zero before adding (12.7 adds 12).
                // Every caller in this code passes 2, so the full value is added.
                if (decimali == 0)
                    itemricerca.Valore += (int)valore;
                else
                    itemricerca.Valore += valore;
            }
        }
        /// <summary>
        /// Unlike the overload above, this one overwrites the value of the voce with the given code
        /// instead of adding to it. An unknown code does nothing.
        /// </summary>
        void AggiornaDatiModiva(string codicevoce, Aziendeattivita attivita, decimal? valore)
        {
            var item = ListaVociRedditi.FirstOrDefault(x => x.Codice == codicevoce);
            if (item != null)
            {
                // The entry is found or created before the zero check, so a zero value can still
                // leave an empty entry in DatiRedditi.
                var dato = CercaDatiModiva(item, attivita);
                if (!FunzioniNumeriche.IsNullOrZero(valore))
                {
                    // VH voci keep two decimals; other voci are truncated to an integer by the
                    // cast.
                    if (codicevoce.StartsWith("VH") == true) dato.Valore = FunzioniNumeriche.Arrotonda(valore.Value, 2);//sono cemtinaia di euro
                    else dato.Valore = (int)valore;
                }
            }
        }

        /// <summary>
        /// Returns the entry at the voce's amount position for Esercizio, adding it to DatiRedditi
        /// if it is missing.
        /// </summary>
        DatiRedditi CercaDatiModiva(Vociredditi voce, Aziendeattivita itema)
        {
            // If the voce has no row for Esercizio, this new entry is returned without being added
            // to DatiRedditi, so any value set on it does not reach the output.
            var item = new DatiRedditi();

            var voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
            if (voceanno != null)
            {
                item = DatiRedditi.FirstOrDefault(x => x.IdAttivita == itema.Id && x.Posizione == voceanno.PosizioneRigoImporto);
                if (item == null)
                {
                    //bisogna aggiungerla
                    item = new DatiRedditi
                    {
                        IdAttivita = itema.Id,
                        IdVoce = voce.Id,
                        Posizione = voceanno.PosizioneRigoImporto
                    };
                    DatiRedditi.Add(item);
                }
            }
            return item;
        }



        /// <summary>
        /// Produces the file "740-" followed by the model name in NomeDirectory. The steps must run
        /// in order: balances, then values, then output.
        /// </summary>
        void CalcoloDati740(string modello)
        {
            StreamWriter sw = new StreamWriter(NomeDirectory + "\\\\" + "740" + "-" + modello);
            CalcoloPassaggio += "Lettura dati" + Environment.NewLine;
            // Computes the account balances for Esercizio between DataInizio and DataFine, which
            // the value calculation reads.
            SaldiConti = MovimentiContabili.CalcoloSaldi(null, Esercizio, DataInizio, DataFine, null, null, null, "R", false, true);
            //Calcolo Valori
            ListaValoriCEE = provider.LeggiValoriCEE(Esercizio);

            // Starts a new collection before the calculation, because the AggiornaDati* helpers
            // add into whatever entries already exist.
            DatiRedditi = new ObservableCollection<DatiRedditi>();
            CalcoloPassaggio += "Calcolo valori" + Environment.NewLine;
            // Fills DatiRedditi for model "740" plus modello; CreaRedditi then writes the records
            // from those values to sw.
            CalcoloValoriRedditi("740" + modello);
            //Creazione dell'ouput
            CreaRedditi("740", modello, null, null, sw);
            // Closing flushes the buffered lines to the file.
            sw.Close();
        }

        #endregion
    }
}
