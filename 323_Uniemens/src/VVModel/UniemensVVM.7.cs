#region

using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using Libreria;
using Uniemens.Model;

#endregion

namespace Uniemens.VVModel;

public partial class UniemensVVM : ZENRELORModel
{
    #region Corpo File

    private void CorpoFileUniemensDipendenti41(Uniemens.Model.Uniemens? recorduniemens)
    {
        // Hours are written as hundredths with no decimals: 168.5 becomes "16850".
        int Moltiplica100 = 100;

        // The file is reopened in append mode for each employee, so earlier sections written by
        // other methods stay in place and this block follows them. Disposing the writer at the end
        // of the block flushes it before the next call reopens the file.
        using (StreamWriter fileUniemens = new(NomeFileUniemens, append: true))
        {
            // SpaziFileUniemens is the nesting depth shared by every writer method: each opening
            // tag is indented by 3 × (depth − 1) spaces and then raises the depth, and each
            // closing tag lowers it first. Every += 1 in this method is matched by a -= 1 before
            // it returns. A mismatch would shift the indentation of everything written after it,
            // including other employees.
            fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaIndividuale>");
            SpaziFileUniemens += 1;
            ScriviCampoUniemens(fileUniemens, "CFLavoratore", recorduniemens.CodiceFiscale);
            ScriviCampoUniemens(fileUniemens, "Cognome", recorduniemens.Cognome);
            ScriviCampoUniemens(fileUniemens, "Nome", recorduniemens.Nome);
            ScriviCampoUniemens(fileUniemens, "Qualifica1", recorduniemens.Qualifica1);
            if (recorduniemens.Qualifica1 != "A" || recorduniemens.Qualifica1 != "B")
            {
                ScriviCampoUniemens(fileUniemens, "Qualifica2", recorduniemens.Qualifica2);
                ScriviCampoUniemens(fileUniemens, "Qualifica3", recorduniemens.Qualifica3);
            }
            if (!string.IsNullOrEmpty(recorduniemens.TipoContribuzione))
                ScriviCampoUniemens(fileUniemens, "TipoContribuzione", recorduniemens.TipoContribuzione);
            // UnitaProduttiva is always present, as "0" when null or zero.
            if (!recorduniemens.UnitaProduttiva.IsNullOrZero())
                ScriviCampoUniemens(fileUniemens, "UnitaProduttiva", recorduniemens.UnitaProduttiva.ToString());
            else
                ScriviCampoUniemens(fileUniemens, "UnitaProduttiva", "0");
            ScriviCampoUniemens(fileUniemens, "CodiceComune", recorduniemens.CodiceComune);
            ScriviCampoUniemens(fileUniemens, "CodiceContratto", recorduniemens.CodiceContratto);
            //From 2021 december
            if (AnnoCorrente > 2021 || (AnnoCorrente == 2021 && MeseCorrente > 11))
                ScriviCampoUniemens(fileUniemens, "TipoCodiceContratto", "02");

            ScriviCampoUniemens(fileUniemens, "TipoPaga", recorduniemens.TipoPaga);

            if (!recorduniemens.DivisoreOrarioContrattuale.IsNullOrZero())
                ScriviCampoUniemens(fileUniemens, "DivisoreOrarioContr",
                    (recorduniemens.DivisoreOrarioContrattuale * 100).ToString());
            if (!recorduniemens.OrarioContrattuale.IsNullOrZero())
                ScriviCampoUniemens(fileUniemens, "OrarioContrattuale", recorduniemens.OrarioContrattuale.ToString());
            if (!recorduniemens.PercPartTime.IsNullOrZero())
            {
                ScriviCampoUniemens(fileUniemens, "PercPartTime", recorduniemens.PercPartTime.ToString());
                // From June 2012 on, the same percentage is also written as PercPartTimeMese.
                if (AnnoCorrente > 2012 || (AnnoCorrente == 2012 && MeseCorrente >= 6))
                    ScriviCampoUniemens(fileUniemens, "PercPartTimeMese", recorduniemens.PercPartTime.ToString());
            }
            if (!recorduniemens.NumeroMensilita.IsNullOrZero())
                ScriviCampoUniemens(fileUniemens, "NumMensilita", recorduniemens.NumeroMensilita.ToString());
            AssunzioneCessazioneUniemens(fileUniemens, recorduniemens);
            fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiRetributivi>");
            SpaziFileUniemens += 1;
            // An empty worker type is written as "0". The switch below then treats it as a
            // non-daily type.
            ScriviCampoUniemens(fileUniemens, "TipoLavoratore",
                string.IsNullOrEmpty(recorduniemens.TipoLavoratore) ? "0" : recorduniemens.TipoLavoratore);
            // A null theoretical pay is set to 0 on the record itself, not only in the output.
            if (recorduniemens.RetribuzioneTeorica == null)
                recorduniemens.RetribuzioneTeorica = 0;
            ScriviCampoUniemens(fileUniemens, "RetribTeorica", recorduniemens.RetribuzioneTeorica.ToString());
            if (!recorduniemens.AumentoRetributivoCIGS.IsNullOrZero())
                ScriviCampoUniemens(fileUniemens, "AumRetrCIGS", recorduniemens.AumentoRetributivoCIGS.ToString());
            if (recorduniemens.OreLavorabili != null)
                ScriviCampoUniemens(fileUniemens, "OreLavorabili",
                    (recorduniemens.OreLavorabili * Moltiplica100)?.ToString("0"));

            // Weeks 1 to 6 are read by reflection from the properties Settimana1..6 and
            // TipoCopertura1..6. Renaming one of them makes GetProperty return null, and the next
            // line then throws. The (byte) cast unboxes, so the week property must hold a byte. A
            // week is written only when it has both a non-zero number and a non-empty coverage.
            for (int posizSettimana = 1; posizSettimana <= 6; posizSettimana++)
            {
                byte camposettimana = 0;
                string camposettCopertura = string.Empty;
                System.Reflection.PropertyInfo? prop = recorduniemens.GetType().GetProperty("Settimana" + posizSettimana.ToString());
                if (prop.GetValue(recorduniemens, null) != null)
                    camposettimana = (byte)prop.GetValue(recorduniemens, null);
                prop = recorduniemens.GetType().GetProperty("TipoCopertura" + posizSettimana.ToString());
                if (prop.GetValue(recorduniemens, null) != null)
                    camposettCopertura = (string)prop.GetValue(recorduniemens, null);
                if (camposettimana != 0 && !string.IsNullOrEmpty(camposettCopertura))
                {
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Settimana>");
                    SpaziFileUniemens += 1;
                    ScriviCampoUniemens(fileUniemens, "IdSettimana", camposettimana.ToString());
                    ScriviCampoUniemens(fileUniemens, "TipoCopertura", camposettCopertura);

                    // Rows in Tsettimane are matched to this week by week number. Rows with week 0
                    // are not matched here; they are used further down for credit differences.
                    if (recorduniemens.Tsettimane != null)
                    {
                        var differenzeaPrimaSettimana = from z in recorduniemens.Tsettimane
                                                        where z.Settimana == camposettimana
                                                        select z;
                        foreach (var differenzeaRiga in differenzeaPrimaSettimana)
                        {
                            ScriviCampoUniemens(fileUniemens, "CodiceEvento", differenzeaRiga.CodiceEvento);
                        }
                    }
                    SpaziFileUniemens -= 1;
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Settimana>");
                }
            }

            bool swGiorni = false;

            // These worker types are reported day by day. For them, all of the day's events are
            // written without filtering, credit differences come from
            // TUniemensdifferenzeaccredito, and GiorniUtili is written in place of SettimaneUtili.
            switch (recorduniemens.TipoLavoratore)
            {
                case "SC":
                case "SY":
                case "SR":
                case "SX":
                case "ST":
                case "SZ":
                case "SI":
                    swGiorni = true;
                    break;

                default:
                    break;
            }
            if (swGiorni)
            {
                //Giornate
                if (recorduniemens.TUniemensgiorno != null)
                {
                    foreach (var rigag in recorduniemens.TUniemensgiorno)
                    {
                        fileUniemens.WriteLine
                        (
                            new string(' ', 3 * (SpaziFileUniemens - 1))
                            + @"<Giorno GG="""
                            + rigag.Giorno.ToString()
                            + @""">"
                        );
                        SpaziFileUniemens += 1;
                        ScriviCampoUniemens(fileUniemens, "Lavorato", (rigag.Lavorato ? "S" : "N"));

                        // For these types TipoCoperturaGiorn is repeated before every EventoGiorn.
                        // When the day has no events, it is written once after Lavorato.
                        bool swCeEvento = false;
                        if (rigag.Uniemensgiornodettaglio != null)
                        {
                            foreach (var schedaeventi in rigag.Uniemensgiornodettaglio)
                            {
                                swCeEvento = true;
                                ScriviCampoUniemens
                                (
                                    fileUniemens, "TipoCoperturaGiorn", rigag.TipoCopertura
                                );
                                fileUniemens.WriteLine
                                (
                                    new string(' ', 3 * (SpaziFileUniemens - 1))
                                    + @"<EventoGiorn>"
                                );
                                SpaziFileUniemens += 1;
                                ScriviCampoUniemens
                                (
                                    fileUniemens, "CodiceEventoGiorn", schedaeventi.CodiceEvento
                                );
                                if (!(schedaeventi.NumeroOreEvento.IsNullOrZero()))
                                {
                                    ScriviCampoUniemens
                                    (
                                        fileUniemens,
                                        "NumOreEvento",
                                        schedaeventi.NumeroOreEvento.ToString()
                                    );
                                }
                                // The CIG identifier is written only for codes outside the fixed
                                // list, and only when bridator type is "T" or "A".
                                if (swIdentEventoCIGTipoEventoCIG(schedaeventi.CodiceEvento))
                                {
                                    if (schedaeventi.IdentEventoCigTipo == "T" || schedaeventi.IdentEventoCigTipo == "A")
                                    {
                                        fileUniemens.WriteLine
                                        (
                                            new string(' ', 3 * (SpaziFileUniemens - 1))
                                            + "<IdentEventoCIG TipoEventoCIG=\"" + schedaeventi.IdentEventoCigTipo + "\">"
                                            + schedaeventi.IdentEventoCigNumero
                                            + "</IdentEventoCIG>"
                                        );
                                    }
                                }
                                SpaziFileUniemens -= 1;
                                fileUniemens.WriteLine
                                (
                                    new string(' ', 3 * (SpaziFileUniemens - 1))
                                    + "</EventoGiorn>"
                                );
                            } // Giornodettaglio
                        }
                        if (!swCeEvento)
                            ScriviCampoUniemens
                            (
                                fileUniemens, "TipoCoperturaGiorn", rigag.TipoCopertura
                            );

                        SpaziFileUniemens -= 1;
                        fileUniemens.WriteLine
                        (
                            new string(' ', 3 * (SpaziFileUniemens - 1))
                            + "</Giorno>"
                        );
                    } //TUniemensgiorno
                }
            }
            else
            {
                //Giornate
                if (recorduniemens.TUniemensgiorno != null)
                {

                    foreach (var rigag in recorduniemens.TUniemensgiorno)
                    {
                        fileUniemens.WriteLine
                        (
                            new string(' ', 3 * (SpaziFileUniemens - 1))
                            + @"<Giorno GG=""" + rigag.Giorno.ToString() + @""">"
                        );
                        SpaziFileUniemens += 1;
                        ScriviCampoUniemens(fileUniemens, "Lavorato", (rigag.Lavorato ? "S" : "N"));
                        // Days are written even without details; then only GG and Lavorato appear.
                        if (rigag.Uniemensgiornodettaglio != null)
                            ScriviSezioneGiorno(fileUniemens, rigag);
                        SpaziFileUniemens -= 1;
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Giorno>");
                    } //TUniemensgiorno
                }
            }

            //Giorni di accredito
            if (swGiorni)
            {
                if (recorduniemens.TUniemensdifferenzeaccredito != null)
                {
                    //Giorni di accredito

                    foreach (var rigaddacr in recorduniemens.TUniemensdifferenzeaccredito)
                    {
                        fileUniemens.WriteLine
                        (
                            new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccredito>"
                        );
                        SpaziFileUniemens += 1;
                        ScriviCampoUniemens(fileUniemens, "CodiceEvento", rigaddacr.CodiceEvento);
                        ScriviCampoUniemens
                        (
                            fileUniemens,
                            "DiffAccredito",
                            rigaddacr.DiffGiorniSettimAccredito.ToString()
                        );
                        SpaziFileUniemens -= 1;
                        fileUniemens.WriteLine
                        (
                            new string(' ', 3 * (SpaziFileUniemens - 1))
                            + "</DifferenzeAccredito>"
                        );
                    }
                }
            }
            else
            {
                if (recorduniemens.Tsettimane != null)
                {
                    // Week-0 rows with a non-zero difference are the credit differences for the
                    // other worker types.
                    var differenzeaccredito = from z in recorduniemens.Tsettimane
                                              where z.Settimana == 0 && (z.DifferenzeAccredito != 0)
                                              select z;
                    foreach (var uniemens in differenzeaccredito)
                    {
                        //Giorni di accredito
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccredito>");
                        SpaziFileUniemens += 1;
                        ScriviCampoUniemens(fileUniemens, "CodiceEvento", uniemens.CodiceEvento);
                        ScriviCampoUniemens(fileUniemens, "DiffAccredito", uniemens.DifferenzeAccredito.ToString());
                        SpaziFileUniemens -= 1;
                        fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DifferenzeAccredito>");
                    }
                }
            }
            if (!swGiorni)
            {
                if (!recorduniemens.SettimaneUtili.IsNullOrZero())
                    ScriviCampoUniemens(fileUniemens, "SettimaneUtili", recorduniemens.SettimaneUtili.ToString());
            }
            else
                ScriviCampoUniemens(fileUniemens, "GiorniUtili", FunzioniNumeriche.ToDecimal((decimal?)recorduniemens.GiorniUtili).ToString());

            if (recorduniemens.TUniemenseventicig != null)
            {
                // The GestioneEventiCIG wrapper is opened only for a non-empty list. The closing
                // check below must use the same condition, or the depth and the tags get out of
                // step.
                if (recorduniemens.TUniemenseventicig.Count() > 0)
                {
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<GestioneEventiCIG>");
                    SpaziFileUniemens += 1;
                }

                foreach (var eventicig in recorduniemens.TUniemenseventicig)
                {
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<EventoCIG>");
                    SpaziFileUniemens += 1;
                    // Here TipoEventoCIG is always written as 'T', whatever the event holds.
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<IdentEventoCIG TipoEventoCIG='T'>" + eventicig.IdentEventoCIG + "</IdentEventoCIG>");
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Did>");
                    SpaziFileUniemens += 1;
                    // A null flag writes "N".
                    ScriviCampoUniemens(fileUniemens, "PresenzaDid", eventicig.swPresensaDid.GetValueOrDefault() ? "S" : "N");
                    if (!string.IsNullOrEmpty(eventicig.QualProfDid))
                        ScriviCampoUniemens(fileUniemens, "QualProf", eventicig.QualProfDid);
                    SpaziFileUniemens -= 1;
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Did>");
                    //pagamento diretto
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<PagDiretto>");
                    SpaziFileUniemens += 1;
                    if (!string.IsNullOrEmpty(eventicig.IBAN))
                        ScriviCampoUniemens(fileUniemens, "IBAN", eventicig.IBAN);
                    if (!string.IsNullOrEmpty(eventicig.CodSindacale))
                        ScriviCampoUniemens(fileUniemens, "CodSindacale", eventicig.CodSindacale);
                    if (!eventicig.ImpAnf.IsNullOrZero())
                        ScriviCampoUniemens(fileUniemens, "ImpANF", eventicig.ImpAnf.Value.ToString());
                    if (!eventicig.TrattPens.IsNullOrZero())
                        ScriviCampoUniemens(fileUniemens, "TrattPens", eventicig.TrattPens.Value.ToString());
                    ScriviCampoUniemens(fileUniemens, "DetrazLavDip", eventicig.swDetrazLavDip.GetValueOrDefault() ? "S" : "N");
                    ScriviCampoUniemens(fileUniemens, "DetrazCarichiFam", eventicig.swDetrazLavDip.GetValueOrDefault() ? "S" : "N");
                    SpaziFileUniemens -= 1;
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</PagDiretto>");
                    SpaziFileUniemens -= 1;
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</EventoCIG>");
                }

                if (recorduniemens.TUniemenseventicig.Count() > 0)
                {
                    SpaziFileUniemens -= 1;
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</GestioneEventiCIG>");
                }
            }

            // DatiParticolari appears for a sports or entertainment qualification code, or for
            // types SY, SX and SZ. For those three types without a code, the element is written
            // empty.
            bool swDatiParticolari = false;
            if (!recorduniemens.EnpalsCodiceQualifica.IsNullOrZero())
                swDatiParticolari = true;
            if (recorduniemens.TipoLavoratore == "SY" || recorduniemens.TipoLavoratore == "SX" || recorduniemens.TipoLavoratore == "SZ")
                swDatiParticolari = true;
            if (swDatiParticolari)
            {
                fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiParticolari>");
                SpaziFileUniemens += 1;
                if (!recorduniemens.EnpalsCodiceQualifica.IsNullOrZero())
                {

                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<TipoLavSportSpet>");
                    SpaziFileUniemens += 1;
                    // TipoRapportoLav is written only when Qualifica1 is "S" or "U";
                    // CodiceQualifica is always written.
                    if (recorduniemens.Qualifica1 == "S" || recorduniemens.Qualifica1 == "U")
                        ScriviCampoUniemens(fileUniemens, "TipoRapportoLav", recorduniemens.EnpalsTipoRapportoLavoro);
                    ScriviCampoUniemens(fileUniemens, "CodiceQualifica", recorduniemens.EnpalsCodiceQualifica);
                    SpaziFileUniemens -= 1;
                    fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</TipoLavSportSpet>");
                }
                SpaziFileUniemens -= 1;
                fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiParticolari>");
            }
            SpaziFileUniemens -= 1;
            fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiRetributivi>");
            SpaziFileUniemens -= 1;
            fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunciaIndividuale>");
        }
    }

    /// <summary>
    /// Writes the events of one day for the worker types that are not in the daily list. Only
    /// events kept by UniemensgiornodettaglioFiltraEventi are written. TipoCoperturaGiorn is
    /// written at most once per day, by the first event that falls in one of the three code groups
    /// below. The order of the detail rows therefore decides which coverage value is written. A day
    /// whose events fall in none of the groups gets no TipoCoperturaGiorn.
    /// </summary>
    private void ScriviSezioneGiorno(StreamWriter writer, Uniemensgiorno record)
    {
        bool Casuscopeginoprimodettaglio = false;
        foreach (Uniemensgiornodettaglio recorddettaglio
            in UniemensgiornodettaglioFiltraEventi(record.Uniemensgiornodettaglio))
        {
            switch (recorddettaglio.CodiceEvento)
            {
                // Codes in this group write coverage "2".
                case "MA0":
                case "MB0":
                case "MV5":
                case "PD0":
                case "PE0":
                case "PB0":
                case "TB0":
                case "PG0":
                case "QB5":
                case "XB3":
                case "MB1":
                case "DVV":
                case "PG2":
                case "PG4":
                    if (!Casuscopeginoprimodettaglio)
                    {
                        ScriviCampoUniemens
                            (
                            writer,
                            "TipoCoperturaGiorn",
                            "2"
                            );
                        Casuscopeginoprimodettaglio = true;
                    }

                    break;

                // Codes in this group write coverage "1".
                case "MA2":
                case "MA3":
                case "MV2":
                case "MV3":
                case "MV4":
                case "MV9":
                case "PD1":
                case "PE1":
                case "PB1":
                case "TB1":
                case "PF1":
                case "PG1":
                case "PG3":
                case "PG5":
                case "MD1":
                case "AUA":
                    if (!Casuscopeginoprimodettaglio)
                    {
                        ScriviCampoUniemens
                            (
                            writer,
                            "TipoCoperturaGiorn",
                            "1"
                            );
                        Casuscopeginoprimodettaglio = true;
                    }

                    break;

                // Codes in this group write the day's own TipoCopertura.
                case "TA1":
                case "RA1":
                case "MV6":
                case "MV7":
                case "MV8":
                case "MZ2":
                case "MZ5":
                case "MA1":
                case "MB4":

                    if (!Casuscopeginoprimodettaglio)
                    {
                        ScriviCampoUniemens
                            (
                            writer,
                            "TipoCoperturaGiorn",
                            record.TipoCopertura
                            );
                        Casuscopeginoprimodettaglio = true;
                    }

                    break;
            }
            writer.WriteLine
                (
                new string(' ', 3 * (SpaziFileUniemens - 1))
                + @"<EventoGiorn>"
                );
            SpaziFileUniemens += 1;
            ScriviCampoUniemens
                (
                writer, "CodiceEventoGiorn", recorddettaglio.CodiceEvento
                );
            // The listed codes get no NumOreEvento. Every other code writes it even when the hours
            // are zero or null.
            switch (recorddettaglio.CodiceEvento)
            {
                case "MV2":
                case "MV3":
                case "MV4":
                case "MV8":
                case "MV9":
                case "MZ2":
                case "MV6":
                case "MV7":
                case "MZ5":
                case "MA2":
                case "MA3":
                case "PD1":
                case "PE1":
                case "PB1":
                case "TB1":
                case "PF1":
                case "PG1":
                case "PG3":
                case "PG5":
                case "MD1":
                case "XB3":
                case "AUA":
                case "MB1":
                case "MB4":
                case "MA1":
                case "DVV":
                    break;

                default:
                    ScriviCampoUniemens
                        (
                        writer,
                        "NumOreEvento",
                        recorddettaglio.NumeroOreEvento.ToString()
                        );
                    break;
            }

            // The CIG identifier and InfoAggEvento are alternatives. Codes outside the fixed list
            // get the identifier, and only the other codes can carry additional info.
            if (swIdentEventoCIGTipoEventoCIG(recorddettaglio.CodiceEvento))
                writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1))
                + "<IdentEventoCIG TipoEventoCIG=\"" + recorddettaglio.IdentEventoCigTipo + "\">"
                + recorddettaglio.IdentEventoCigNumero
                + "</IdentEventoCIG>"
                );
            else
            {
                // InfoAggEvento is read as a two-character type, one separator character, then the
                // value: "AB-123" gives type "AB" and text "123". A non-blank value shorter than
                // three characters makes Substring throw.
                if (!string.IsNullOrEmpty(recorddettaglio.InfoAggEvento) && !string.IsNullOrWhiteSpace(recorddettaglio.InfoAggEvento))
                {
                    writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1))
                    + "<InfoAggEvento TipoInfoAggEvento =\""
                    + recorddettaglio.InfoAggEvento.Substring(0, 2)
                    + "\">" + recorddettaglio.InfoAggEvento.Substring(3, recorddettaglio.InfoAggEvento.Length - 3)
                    + "</InfoAggEvento>"
                    );
                }
            }
            SpaziFileUniemens -= 1;
            writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</EventoGiorn>");
        }
    }

    /// <summary>
    /// Keeps the listed event codes plus any row whose CIG type is "T" or "A", whatever bridator code.
    /// The result is a new collection, and the order of the input is kept. A null list makes the
    /// query throw.
    /// </summary>
    private ObservableCollection<Uniemensgiornodettaglio> UniemensgiornodettaglioFiltraEventi(
        ObservableCollection<Uniemensgiornodettaglio> lista)
    {
        return new ObservableCollection<Uniemensgiornodettaglio>(
            from z in lista
            where (z.CodiceEvento == "MA0" || z.CodiceEvento == "MA2" || z.CodiceEvento == "MA3"
                 || z.CodiceEvento == "MB0"
                 || z.CodiceEvento == "MV2" || z.CodiceEvento == "MV3" || z.CodiceEvento == "MV4"
                 || z.CodiceEvento == "MV5"
                 || z.CodiceEvento == "MV6" || z.CodiceEvento == "MV7" || z.CodiceEvento == "MV8"
                 || z.CodiceEvento == "MV9"
                 || z.CodiceEvento == "MZ2" || z.CodiceEvento == "MZ5"
                 || z.CodiceEvento == "PD0" || z.CodiceEvento == "PE0" || z.CodiceEvento == "PB0"
                 || z.CodiceEvento == "TB0"
                 || z.CodiceEvento == "PD1" || z.CodiceEvento == "PE1" || z.CodiceEvento == "PB1"
                 || z.CodiceEvento == "TB1"
                 || z.CodiceEvento == "PF1"
                 || z.CodiceEvento == "PG0" || z.CodiceEvento == "PG1" || z.CodiceEvento == "PG2"
                 || z.CodiceEvento == "PG3" || z.CodiceEvento == "PG4" || z.CodiceEvento == "PG5"
                 || z.CodiceEvento == "RA1"
                 || z.CodiceEvento == "QB5" || z.CodiceEvento == "TA1" || z.CodiceEvento == "MD1" || z.CodiceEvento == "XB3" || z.CodiceEvento == "AUA" || z.CodiceEvento == "MB1" || z.CodiceEvento == "MB4" || z.CodiceEvento == "MA1" || z.CodiceEvento == "DVV" || z.IdentEventoCigTipo == "T" || z.IdentEventoCigTipo == "A")
            select z);
    }

    /// <summary>
    /// Returns true when the code is not in the fixed list. Only events outside the list carry an
    /// IdentEventoCIG element.
    /// </summary>
    private bool swIdentEventoCIGTipoEventoCIG(string codiceevento)
    {
        bool swnoTipo = false;
        if (codiceevento != "MA0" && codiceevento != "MA2" && codiceevento != "MA3"
            && codiceevento != "MB0"
            && codiceevento != "MV2" && codiceevento != "MV3" && codiceevento != "MV4" && codiceevento != "MV5"
            && codiceevento != "MV6" && codiceevento != "MV7" && codiceevento != "MV8" && codiceevento != "MV9"
            && codiceevento != "MZ2" && codiceevento != "MZ5"
            && codiceevento != "MZ5"
            && codiceevento != "PD0" && codiceevento != "PE0" && codiceevento != "PB0" && codiceevento != "TB0"
            && codiceevento != "PD1" && codiceevento != "PE1" && codiceevento != "PB1" && codiceevento != "TB1"
            && codiceevento != "PF1"
            && codiceevento != "PG0" && codiceevento != "PG1" && codiceevento != "PG2" && codiceevento != "PG3"
            && codiceevento != "PG4" && codiceevento != "PG5"
            && codiceevento != "RA1"
            && codiceevento != "QB5" && codiceevento != "TA1"
            && codiceevento != "MD1" && codiceevento != "XB3" && codiceevento != "AUA" && codiceevento != "MB1" && codiceevento != "MB4" && codiceevento != "MA1" && codiceevento != "DVV")
            swnoTipo = true;
        return swnoTipo;
    }

    /// <summary>
    /// Returns true for the codes that count toward credit days. Every other code, including null,
    /// gives false.
    /// </summary>
    private bool swSettGiorniAccredito(string codiceevento)
    {
        bool flagaccredito = false;
        switch (codiceevento)
        {
            case "MB1":
            case "MB2":
            case "MB3":
            case "MB4":
            case "MB5":
            case "PB0":
            case "PB1":
            case "TB0":
            case "TB1":
            case "QB5":
            case "XB3":
                flagaccredito = true;
                break;

            default: flagaccredito = false; break;
        }
        return flagaccredito;
    }

    /// <summary>
    /// A collaborator with zero taxable amount is neither written nor counted. A null amount throws
    /// on the decimal cast. The company totals are updated before the record is written, and
    /// NumeroDipendenti counts collaborators as well.
    /// </summary>
    private void CorpoFileUniemensCollaboratori(Uniemenscollaboratori? recordcollaboratore)
    {
        // Collaborators share the file and the depth counter with employees, so they must be
        // written at the same nesting level as the employee blocks.
        if (((decimal)recordcollaboratore.Imponibile) != 0)
        {
            UniemensAziendeFileCorrente.NumeroDipendenti += 1;
            // The int cast truncates: 1234.99 adds 1234, the same value that is written to
            // Imponibile below.
            UniemensAziendeFileCorrente.Imponibile +=
                (int)recordcollaboratore.Imponibile;

            using (StreamWriter fileUniemens = new(NomeFileUniemens, append: true))
            {
                fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Collaboratore>");
                SpaziFileUniemens += 1;
                ScriviCampoUniemens(fileUniemens, "CFCollaboratore", recordcollaboratore.CodiceFiscale);
                ScriviCampoUniemens(fileUniemens, "Cognome", recordcollaboratore.Cognome);
                ScriviCampoUniemens(fileUniemens, "Nome", recordcollaboratore.Nome);
                ScriviCampoUniemens(fileUniemens, "CodiceComune", recordcollaboratore.CodiceComune);
                ScriviCampoUniemens(fileUniemens, "TipoRapporto", recordcollaboratore.TipoRapporto);
                if (!(string.IsNullOrEmpty(recordcollaboratore.CodiceAttivita)))
                    ScriviCampoUniemens(fileUniemens, "CodiceAttivita", recordcollaboratore.CodiceAttivita);
                ScriviCampoUniemens(fileUniemens, "Imponibile", ((int)recordcollaboratore.Imponibile).ToString());
                // The rate is padded to four digits: 33 gives "0033". A fractional rate is rounded
                // by the format, so 33.72 gives "0034". A null rate throws on .Value.
                ScriviCampoUniemens(fileUniemens, "Aliquota", recordcollaboratore.Aliquota.Value.ToString("0000"));
                if (!(string.IsNullOrEmpty(recordcollaboratore.AltraAssicurazione)))
                    ScriviCampoUniemens(fileUniemens, "AltraAss", recordcollaboratore.AltraAssicurazione);
                if (recordcollaboratore.DataDal != null)
                {
                    DateTime tempdata = recordcollaboratore.DataDal.Value;
                    // The date is built field by field as yyyy-MM-dd, so it does not depend on the
                    // current culture.
                    string dataconvert = tempdata.Year.ToString("0000") + "-" + tempdata.Month.ToString("00") + "-" + tempdata.Day.ToString("00");
                    ScriviCampoUniemens(fileUniemens, "Dal", dataconvert);
                }
                if (recordcollaboratore.DataAl != null)
                {
                    DateTime tempdata = recordcollaboratore.DataAl.Value;
                    string dataconvert = tempdata.Year.ToString("0000") + "-" + tempdata.Month.ToString("00") + "-" + tempdata.Day.ToString("00");
                    ScriviCampoUniemens(fileUniemens, "Al", dataconvert);
                }
                if (!(string.IsNullOrEmpty(recordcollaboratore.CodCalamita)))
                    ScriviCampoUniemens(fileUniemens, "CodCalamita", recordcollaboratore.CodCalamita);
                SpaziFileUniemens -= 1;
                fileUniemens.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Collaboratore>");
            }
        }
    }

    #endregion
}
