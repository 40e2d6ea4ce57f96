using Controlli;
using GestioneAnagrafica.ServiziDipendente;
using Uniemens.Model;
using Uniemens.VVModel;
using Main.VVModel.Progetto30Giugno;
using Main.Model;
using Dip = GestioneAnagrafica.BusinessObjects;
using Main.Extra;
using Libreria;
using Main.VVModel.VV_ProVV;
using System;
using System.IO;
using System.Linq;
using System.Windows;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {
        /// <summary>
        /// Appends one company block to NomeFileUniemens. tipodenunciaaziendale is written as the
        /// opening line, but the block always closes with "&lt;/DenunciaAziendale&gt;", so the
        /// caller must pass the matching opening tag. SpaziFileUniemens is shared nesting state:
        /// every increment here is paired with a decrement, so on return it is back to bridator value at
        /// entry.
        /// </summary>
        private void DatiAziendaliUniemens(Uniemensazienda recorduniemensazienda, string tipodenunciaaziendale)
        {
            using (var fileuniemens = new StreamWriter(NomeFileUniemens, append: true))
            {
                // Indent is 3 spaces per level below the current one. For example,
                // SpaziFileUniemens = 3 gives 3 * (3 - 1) = 6 spaces. A value of 0 would make a
                // negative count and new string would throw.
                fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + tipodenunciaaziendale);
                SpaziFileUniemens++;
                // A null or zero execution date leaves the DataEsecutivita element out entirely
                // rather than writing an empty one.
                if (!recorduniemensazienda.DataEsecutivita.IsNullOrZero<DateTime?>())
                {
                    var data = recorduniemensazienda.DataEsecutivita.Value;
                    // The date is built field by field so the output is always yyyy-MM-dd
                    // regardless of the current culture. For example, 5 March 2024 becomes
                    // "2024-03-05".
                    var st = data.Year.ToString("0000") + "-" + data.Month.ToString("00") + "-" + data.Day.ToString("00");
                    ScriviCampoUniemens(fileuniemens, "DataEsecutivita", st);
                }
                ScriviCampoUniemens(fileuniemens, "TrattQuotaLav", recorduniemensazienda.swTrattQuotaLav ? "S" : "N");
                ScriviCampoUniemens(fileuniemens, "NumLavoratori", recorduniemensazienda.NumeroLavoratori.ToString());
                if (recorduniemensazienda.Ttag != null)
                {
                    Uniemenstag tag = null;
                    // The existence check keeps ScriviTagUniemens from being called with an empty
                    // sequence. All type 501 tags are then written together, before
                    // ForzaAziendale, so output order follows this sequence of calls, not the
                    // order in Ttag.
                    tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 501);
                    if (tag != null)
                        ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 501));
                }
                ScriviCampoUniemens(fileuniemens, "ForzaAziendale", recorduniemensazienda.ForzaAziendale.ToString());
                if (recorduniemensazienda.Ttag != null || recorduniemensazienda.Uniemenscigazienda != null)
                {
                    Uniemenstag tag = null;
                    bool swok = false;
                    if (recorduniemensazienda.Ttag != null)
                    {
                        tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 502);
                        if (tag != null) swok = true;
                        // A revocation alone is enough to open FondoInterprof, even with no type
                        // 502 tag.
                        if (!string.IsNullOrEmpty(recorduniemensazienda.FondoInterprofRevoca)) swok = true;
                        if (swok)
                        {
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<FondoInterprof>");
                            SpaziFileUniemens++;
                            // REVO and REDI causals are filtered out of the 502 tags written here.
                            // Inside FondoInterprof only the remaining 502 tags and the Revoca
                            // field appear.
                            tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 502 && z.Causale != "REVO" && z.Causale != "REDI");
                            if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 502 && z.Causale != "REVO" && z.Causale != "REDI"));
                            if (!string.IsNullOrEmpty(recorduniemensazienda.FondoInterprofRevoca)) ScriviCampoUniemens(fileuniemens, "Revoca", recorduniemensazienda.FondoInterprofRevoca);
                            SpaziFileUniemens--;
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</FondoInterprof>");
                        }
                        tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 503);
                        if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 503));
                    }
                    // ConguagliCIG is opened if any item has tags or the second test matches. The
                    // loop filter below is stricter: for "C" it also needs Importo. So an item of
                    // type "C" with no tags and no Importo opens the container but writes no
                    // CIGAutorizzata.
                    if (recorduniemensazienda.Uniemenscigazienda != null && (recorduniemensazienda.Uniemenscigazienda.Count(x => x.Tags != null) > 0
                        || recorduniemensazienda.Uniemenscigazienda.Count(z => z.Tipo == "C" || (z.Tipo == "S" && z.Importo != null)) > 0))
                    {
                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<ConguagliCIG>");
                        SpaziFileUniemens++;
                        // Items with non-null Tags are always included, whatever their Tipo. An
                        // item whose Tipo matches no case still gets a CIGAutorizzata with only
                        // NumAutorizzazione inside it.
                        foreach (var ug in recorduniemensazienda.Uniemenscigazienda.Where(x => x.Tags != null || (x.Tipo == "C" || x.Tipo == "S") && x.Importo != null))
                        {
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CIGAutorizzata>");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(fileuniemens, "NumAutorizzazione", ug.NumeroAutorizzazione);
                            switch (ug.Tipo)
                            {
                                case "O":
                                    {
                                        // Here the indent is raised before the opening tag, unlike
                                        // the other containers, which write the tag first and then
                                        // raise it. So CIGOrd is written one level deeper than bridator
                                        // parent, and children share bridator level. The decrement
                                        // before the closing tag keeps the counter balanced.
                                        SpaziFileUniemens++;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CIGOrd>");
                                        // Unlike "S"/"C", this branch reads ug.Tags without a null
                                        // check. An item reaches this case only through the loop
                                        // filter, which lets "O" in only when Tags is not null.
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 551);
                                        if (tag != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 551));
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 552);
                                        // The credit block is written when there is a 552 tag or a
                                        // non-zero Importo. A zero Importo is left out, and the
                                        // 552 tags are written whether or not any exist.
                                        if (tag != null || !ug.Importo.IsNullOrZero<decimal?>())
                                        {
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CongCIGOACredito>");
                                            SpaziFileUniemens++;
                                            if (!ug.Importo.IsNullOrZero<decimal?>()) ScriviCampoUniemens(fileuniemens, "CongCIGOImporto", ug.Importo.ToString());
                                            ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 552));
                                            SpaziFileUniemens--;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CongCIGOACredito>");
                                        }
                                        SpaziFileUniemens--;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CIGOrd>");
                                        break;
                                    }
                                case "S":
                                case "C":
                                    {
                                        SpaziFileUniemens++;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CIGStraord>");
                                        Uniemenstag tag1 = null, tag2 = null;
                                        if (ug.Tags != null)
                                        {
                                            // tag1 is reused: after the 553 tags are written it
                                            // holds the first 554 tag, and it is that tag that
                                            // drives the CongCIGSACredito test below.
                                            tag1 = ug.Tags.FirstOrDefault(z => z.Tipo == 553);
                                            if (tag1 != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 553));
                                            tag1 = ug.Tags.FirstOrDefault(z => z.Tipo == 554);
                                            tag2 = ug.Tags.FirstOrDefault(z => z.Tipo == 556);
                                        }
                                        // When Tags is null, only a non-zero Importo can open the
                                        // credit block. That is why tag1 and tag2 are tested and
                                        // not ug.Tags.
                                        if (tag1 != null || tag2 != null || !ug.Importo.IsNullOrZero<decimal?>())
                                        {
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CongCIGSACredito>");
                                            SpaziFileUniemens++;
                                            if (!ug.Importo.IsNullOrZero<decimal?>()) ScriviCampoUniemens(fileuniemens, "CongCIGSImporto", ug.Importo.ToString());
                                            if (tag1 != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 554));
                                            if (tag2 != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 556));
                                            SpaziFileUniemens--;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CongCIGSACredito>");
                                        }
                                        SpaziFileUniemens--;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CIGStraord>");
                                        break;
                                    }
                                case "D":
                                    {
                                        SpaziFileUniemens++;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CIGinDeroga>");
                                        // As with "O", the unguarded ug.Tags is only reached
                                        // through the Tags != null branch of the loop filter,
                                        // because "D" is not one of the types that Importo lets
                                        // in.
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 555);
                                        if (tag != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 555));
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 559);
                                        if (tag != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 559));
                                        if (!ug.Importo.IsNullOrZero<decimal?>())
                                        {
                                            // The inner block is indented one extra level before
                                            // bridator opening tag, the same pattern as CIGOrd.
                                            SpaziFileUniemens++;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CongCIGDACredito>");
                                            ScriviCampoUniemens(fileuniemens, "CongCIGDImporto", ug.Importo.ToString());
                                            SpaziFileUniemens--;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CongCIGDACredito>");
                                        }
                                        SpaziFileUniemens--;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CIGinDeroga>");
                                        break;
                                    }
                                case "F":
                                    {
                                        SpaziFileUniemens++;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<FondoSol>");
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 557);
                                        if (tag != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 557));
                                        // The same non-zero Importo is written both as a debit
                                        // here and as a credit below. The two blocks have
                                        // identical conditions, so either both appear or neither
                                        // does.
                                        if (!ug.Importo.IsNullOrZero<decimal?>())
                                        {
                                            SpaziFileUniemens++;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CongFSolCausaleADebito>");
                                            ScriviCampoUniemens(fileuniemens, "CongFSolImportoADebito", ug.Importo.ToString());
                                            SpaziFileUniemens--;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CongFSolCausaleADebito>");
                                        }
                                        // The 558 tags are written between the debit and credit
                                        // blocks, so this order is kept in the output.
                                        tag = ug.Tags.FirstOrDefault(z => z.Tipo == 558);
                                        if (tag != null) ScriviTagUniemens(fileuniemens, ug.Tags.Where(z => z.Tipo == 558));
                                        if (!ug.Importo.IsNullOrZero<decimal?>())
                                        {
                                            SpaziFileUniemens++;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<CongFSolCausaleACredito>");
                                            ScriviCampoUniemens(fileuniemens, "CongFSolImportoACredito", ug.Importo.ToString());
                                            SpaziFileUniemens--;
                                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CongFSolCausaleACredito>");
                                        }
                                        SpaziFileUniemens--;
                                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</FondoSol>");
                                        break;
                                    }
                            }
                            SpaziFileUniemens--;
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</CIGAutorizzata>");
                        }
                        SpaziFileUniemens--;
                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</ConguagliCIG>");
                    }
                    if (recorduniemensazienda.Ttag != null)
                    {
                        swok = false;
                        // AziendaTFR is written only if at least one 504 or 505 tag exists, so an
                        // empty container is never emitted.
                        if (recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 504) != null) swok = true;
                        if (recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 505) != null) swok = true;
                        if (swok)
                        {
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<AziendaTFR>");
                            SpaziFileUniemens++;
                            tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 504);
                            if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 504));
                            tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 505);
                            if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 505));
                            SpaziFileUniemens--;
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</AziendaTFR>");
                        }
                        swok = false;
                        // PrestazBancari follows the same rule as AziendaTFR, but for tag types
                        // 506 and 507.
                        if (recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 506) != null) swok = true;
                        if (recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 507) != null) swok = true;
                        if (swok)
                        {
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<PrestazBancari>");
                            SpaziFileUniemens++;
                            tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 506);
                            if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 506));
                            tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 507);
                            if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 507));
                            SpaziFileUniemens--;
                            fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</PrestazBancari>");
                        }
                        // These are written in the order 510, 508, 509, not in numeric order, and
                        // this order carries into the file.
                        tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 510);
                        if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 510));
                        tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 508);
                        if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 508));
                        tag = recorduniemensazienda.Ttag.FirstOrDefault(z => z.Tipo == 509);
                        if (tag != null) ScriviTagUniemens(fileuniemens, recorduniemensazienda.Ttag.Where(z => z.Tipo == 509));
                    }
                }
                // A non-null but empty collection still writes an empty RappresentanzaSindacale
                // element.
                if (recorduniemensazienda.UniemensSindacati != null)
                {
                    fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<RappresentanzaSindacale>");
                    SpaziFileUniemens++;
                    foreach (var us in recorduniemensazienda.UniemensSindacati)
                    {
                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<ContrattoRS>");
                        SpaziFileUniemens++;
                        // AnnoMese must hold at least 6 characters, year then month. For example,
                        // "202403" becomes "2024-03". A shorter value makes Substring throw, and
                        // the block is left half written.
                        var st = us.AnnoMese.Substring(0, 4) + "-" + us.AnnoMese.Substring(4, 2);
                        ScriviCampoUniemens(fileuniemens, "AnnoMeseRS", st);
                        ScriviCampoUniemens(fileuniemens, "CodContrattoRS", us.CodiceContratto);
                        ScriviCampoUniemens(fileuniemens, "CodFederazSindRS", us.CodiceFederazione);
                        ScriviCampoUniemens(fileuniemens, "NumIscrittiRS", us.NumeroIscritti.ToString());
                        // A zero RSA count is left out, while NumIscrittiRS is always written,
                        // even when it is zero.
                        if (!us.NumeroIscrittiRSA.IsNullOrZero<short?>()) ScriviCampoUniemens(fileuniemens, "NumIscrittiRSA", us.NumeroIscrittiRSA.ToString());
                        SpaziFileUniemens--;
                        fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</ContrattoRS>");
                    }
                    SpaziFileUniemens--;
                    fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</RappresentanzaSindacale>");
                }
                // The totals block is always written, even when every earlier optional section was
                // skipped.
                fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "<DatiQuadraturaRetrContr>");
                SpaziFileUniemens++;
                ScriviCampoUniemens(fileuniemens, "NumDenIndiv", recorduniemensazienda.NumeroDenuncieIndividuali.ToString());
                ScriviCampoUniemens(fileuniemens, "TotaleADebito", recorduniemensazienda.TotaleADebito.ToString());
                ScriviCampoUniemens(fileuniemens, "TotaleACredito", recorduniemensazienda.TotaleACredito.ToString());
                SpaziFileUniemens--;
                fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</DatiQuadraturaRetrContr>");
                // This closing tag is always DenunciaAziendale, whatever opening tag
                // tipodenunciaaziendale supplied.
                SpaziFileUniemens--;
                fileuniemens.WriteLine(new string(' ', (3) * (SpaziFileUniemens - 1)) + "</DenunciaAziendale>");
            }
        }
    }
}
