using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.IO;
using Uniemens.Model;
using System.Windows;
using Uniemens.View;
using System.Windows.Controls;
using Libreria;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {


        /// <summary>
        /// aggiorna il file delle aziende del flusso contributivo e dei dati del dipendente
        /// </summary>
        private void CorpoFileUniemensDipendenti(Uniemens.Model.Uniemens recorduniemens)
        {
            // Fixed scale factor of 100. Hours and percentages are sent as whole hundredths, so
            // 168.5 OreLavorabili becomes "16850". It is also compared directly with the
            // complementary-pension percentage, where 100 means the whole severance fund goes to
            // the fund.
            int chm = 100;
            string intestazione, dataTesto;
            int importoIntero, indennitaMalattia, numeroSettimane;
            decimal importo, totaleAggiuntiva, totaleRegolarizz, indennitaMaternita, indennitaCIG;
            bool presente, swSportSpettacolo, swCopertura, swDettaglio;
            DateTime dataRif;
            Uniemenstag tag;
            UniemensErrori errUniemens;

            // Company totals are updated before anything is written, so they count this employee
            // even if writing later throws. Imponibile is added only when it is present and
            // non-zero.
            UniemensAziendeFileCorrente.NumeroDipendenti++;
            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.Imponibile) == false)
                UniemensAziendeFileCorrente.Imponibile += recorduniemens.Imponibile.Value;

            // The file is opened in append mode once per employee. Each call adds one complete
            // DenunciaIndividuale block after whatever the caller has already written.
            // SpaziFileUniemens is the shared nesting depth, so every ++ below must be matched by
            // a -- before the closing tag at the end of this block.
            using (StreamWriter s = new StreamWriter(NomeFileUniemens, true))  //file di scrittura, apertura in append
            {
                // Without a current correction, a plain opening tag is written. With one, the
                // opening tag carries the regularisation attributes.
                if (UniemensCorrezioneCorrente == null)
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaIndividuale>");
                else
                {
                    // An empty TipoVariazione code falls back to the plain tag even when a
                    // correction is active. In that case the ente, atto and INPS identifiers are
                    // not written at all.
                    if (UniemensCorrezioneCorrente.TipoVariazione.Codice != "")   //tipo variazione
                    {
                        // Each attribute is appended starting with the closing quote of the
                        // previous one. Line 59 adds the last quote and the bracket, so the header
                        // is well formed whichever optional attributes are skipped.
                        intestazione = "<DenunciaIndividuale TipoRegolarizz=\"" + UniemensCorrezioneCorrente.TipoVariazione.Codice;

                        if (UniemensCorrezioneCorrente.TipoEnteRedattore.Codice != "")  //tipo ente redattore
                            intestazione += "\" CodEnteRedattore=\"" + UniemensCorrezioneCorrente.TipoEnteRedattore.Codice;
                        if (FunzioniNumeriche.IsNullOrZero(UniemensCorrezioneCorrente.DataAtto) == false)                   //data atto
                            intestazione += "\" DataAtto=\"" + DataUniemens(UniemensCorrezioneCorrente.DataAtto.Value);
                        if (string.IsNullOrEmpty(UniemensCorrezioneCorrente.IdentAtto) == false)                            //ident atto
                            intestazione += "\" IdentAtto=\"" + UniemensCorrezioneCorrente.IdentAtto;
                        if (string.IsNullOrEmpty(UniemensCorrezioneCorrente.IdentInvioAttoINPS) == false)                   //ident invio inps
                            intestazione += "\" IdentInvioAttoINPS=\"" + UniemensCorrezioneCorrente.IdentInvioAttoINPS;

                        intestazione = intestazione + "\">";
                        // Indentation is 3 spaces per level above the first. Depth 1 gives 0
                        // spaces and depth 3 gives 6 spaces.
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + intestazione);
                    }
                    else
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaIndividuale>");
                }

                SpaziFileUniemens++;

                //dati dipendente
                ScriviCampoUniemens(s, "CFLavoratore", recorduniemens.CodiceFiscale);
                ScriviCampoUniemens(s, "Cognome", recorduniemens.Cognome);
                ScriviCampoUniemens(s, "Nome", recorduniemens.Nome);

                // RecapitiLav is opened only when at least one of the two numbers exists, so an
                // employee with no phone gets no empty contact block.
                if (string.IsNullOrEmpty(recorduniemens.NumeroTelefono1) == false || string.IsNullOrEmpty(recorduniemens.NumeroCellulare) == false)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<RecapitiLav>");
                    SpaziFileUniemens++;

                    if (string.IsNullOrEmpty(recorduniemens.NumeroTelefono1) == false)
                        ScriviCampoUniemens(s, "TelLav", recorduniemens.NumeroTelefono1);
                    if (string.IsNullOrEmpty(recorduniemens.NumeroCellulare) == false)
                        ScriviCampoUniemens(s, "CellLav", recorduniemens.NumeroCellulare);

                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</RecapitiLav>");
                }

                ScriviCampoUniemens(s, "Qualifica1", recorduniemens.Qualifica1);
                // Qualifica2 and Qualifica3 are left out for Qualifica1 "A", "B" and "Z". The
                // variations section further down excludes only "A" and "B".
                if (recorduniemens.Qualifica1 != "A" && recorduniemens.Qualifica1 != "B" && recorduniemens.Qualifica1 != "Z")
                {
                    ScriviCampoUniemens(s, "Qualifica2", recorduniemens.Qualifica2);
                    ScriviCampoUniemens(s, "Qualifica3", recorduniemens.Qualifica3);
                }

                if (string.IsNullOrEmpty(recorduniemens.TipoContribuzione) == false)
                    ScriviCampoUniemens(s, "TipoContribuzione", recorduniemens.TipoContribuzione);

                // The tags below are gated on the declaration year and month, so the same record
                // produces different output depending on the period being declared.
                if (AnnoCorrente >= 2015)
                    ScriviCampoUniemens(s, "RegimePost95", recorduniemens.swRegimePost95 == true ? "S" : "N");

                if (AnnoCorrente >= 2013 && AnnoCorrente <= 2015)
                {
                    if (string.IsNullOrEmpty(recorduniemens.TipoApprendistato) == false)
                        ScriviCampoUniemens(s, "TipoApprendistato", recorduniemens.TipoApprendistato);
                }

                // A missing citizenship is sent as "000", so the tag is never empty.
                ScriviCampoUniemens(s, "Cittadinanza", string.IsNullOrEmpty(recorduniemens.Cittadinanza) == true ? "000" : recorduniemens.Cittadinanza);

                // The operating and production units are always written, with "0" when absent,
                // because they are never omitted.
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.UnitaOperativa) == false)
                    ScriviCampoUniemens(s, "UnitaOperativa", recorduniemens.UnitaOperativa.ToString());
                else
                    ScriviCampoUniemens(s, "UnitaOperativa", "0");

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.UnitaProduttiva) == false)
                    ScriviCampoUniemens(s, "UnitaProduttiva", recorduniemens.UnitaProduttiva.ToString());
                else
                    ScriviCampoUniemens(s, "UnitaProduttiva", "0");

                ScriviCampoUniemens(s, "CodiceComune", recorduniemens.CodiceComune);
                ScriviCampoUniemens(s, "CodiceContratto", recorduniemens.CodiceContratto);

                // From December 2021 on, the contract code type is always sent as "02".
                if ((AnnoCorrente == 2021 && MeseCorrente >= 12) || AnnoCorrente > 2021)
                    ScriviCampoUniemens(s, "TipoCodiceContratto", "02");

                if ((AnnoCorrente == 2019 && MeseCorrente > 1) || AnnoCorrente > 2019)
                {
                    if (string.IsNullOrEmpty(recorduniemens.QualProf) == false)
                        ScriviCampoUniemens(s, "QualProf", recorduniemens.QualProf);
                }

                ScriviCampoUniemens(s, "TipoPaga", recorduniemens.TipoPaga);

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.DivisoreOrarioContrattuale) == false)
                    ScriviCampoUniemens(s, "DivisoreOrarioContr", (recorduniemens.DivisoreOrarioContrattuale * 100).ToString());

                if ((AnnoCorrente == 2008 && MeseCorrente > 6) || (AnnoCorrente > 2008))
                {
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.OrarioContrattuale) == false)
                        ScriviCampoUniemens(s, "OrarioContrattuale", recorduniemens.OrarioContrattuale.ToString());

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.OrarioGiornalieroMedioContrattuale) == false)
                        ScriviCampoUniemens(s, "OrarioGiornMedioContrattuale", recorduniemens.OrarioGiornalieroMedioContrattuale.ToString());

                    if (AnnoCorrente > 2015 || (AnnoCorrente == 2015 && MeseCorrente == 12))
                    {
                        if (string.IsNullOrEmpty(recorduniemens.TipoApplCongedoParOre) == false)
                            ScriviCampoUniemens(s, "TipoApplCongedoParOre", recorduniemens.TipoApplCongedoParOre.ToString());
                    }

                    if ((AnnoCorrente == 2019 && MeseCorrente >= 5) || AnnoCorrente > 2019)
                    {
                        if (string.IsNullOrEmpty(recorduniemens.TipoRetrMal) == false)
                            ScriviCampoUniemens(s, "TipoRetrMal", recorduniemens.TipoRetrMal);
                    }

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PercPartTime) == false)
                    {
                        ScriviCampoUniemens(s, "PercPartTime", recorduniemens.PercPartTime.ToString());
                        // From June 2012 on, the same part-time percentage is repeated as the
                        // monthly percentage.
                        if (AnnoCorrente > 2012 || (AnnoCorrente == 2012 && MeseCorrente >= 6))
                            ScriviCampoUniemens(s, "PercPartTimeMese", recorduniemens.PercPartTime.ToString());
                    }

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.NumeroMensilita) == false)
                        ScriviCampoUniemens(s, "NumMensilita", recorduniemens.NumeroMensilita.ToString());
                }

                // primoGiorno is used later for the end of the sport/entertainment period.
                // ultimoGiorno is not read in this method.
                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime primoGiorno, out DateTime ultimoGiorno);

                AssunzioneCessazioneUniemens(s, recorduniemens);

                //dati retributivi
                if (recorduniemens.swForzaturaImponibileZero == true)
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiRetributivi ForzImpZero=\"S\">");
                else
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiRetributivi>");

                SpaziFileUniemens++;

                // A missing worker type is sent as "0", and the same rule applies to
                // previous-month data.
                ScriviCampoUniemens(s, "TipoLavoratore", string.IsNullOrEmpty(recorduniemens.TipoLavoratore) == true ? "0" : recorduniemens.TipoLavoratore);
                if (string.IsNullOrEmpty(recorduniemens.TipoLavoratoreStatistico) == false)
                    ScriviCampoUniemens(s, "TipoLavStat", recorduniemens.TipoLavoratoreStatistico);

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.Imponibile) == false)
                {
                    // Contributo is written only together with Imponibile, as "0" when absent.
                    // With no Imponibile, neither tag appears.
                    ScriviCampoUniemens(s, "Imponibile", recorduniemens.Imponibile.ToString());
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.Contributo) == true)
                        ScriviCampoUniemens(s, "Contributo", "0");
                    else
                        ScriviCampoUniemens(s, "Contributo", recorduniemens.Contributo.ToString());
                }

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContributoFondoSostitutivo) == false)
                    ScriviCampoUniemens(s, "ContributoFondoSostitutivo", recorduniemens.ContributoFondoSostitutivo.ToString());

                // The two totals only decide whether ContribuzioneAggiuntiva is opened. The inner
                // blocks then test each field on bridator own.
                totaleAggiuntiva = 0;
                totaleRegolarizz = 0;
                if (recorduniemens.ContrAggiuntivaImponibile != null)
                    totaleAggiuntiva += (decimal)recorduniemens.ContrAggiuntivaImponibile;
                if (recorduniemens.ContrAggiuntivaCorrente != null)
                    totaleAggiuntiva += (decimal)recorduniemens.ContrAggiuntivaCorrente;
                if (recorduniemens.ContrAggiuntivaRegolariz != null)
                    totaleRegolarizz += (decimal)recorduniemens.ContrAggiuntivaRegolariz;
                if (recorduniemens.ContrAggiuntivaRecRegolariz != null)
                    totaleRegolarizz += (decimal)recorduniemens.ContrAggiuntivaRecRegolariz;

                if (totaleAggiuntiva + totaleRegolarizz != 0)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ContribuzioneAggiuntiva>");
                    SpaziFileUniemens++;

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaImponibile) == false ||
                           FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaCorrente) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Contrib1PerCento>");
                        SpaziFileUniemens++;
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaImponibile) == false)
                        {
                            // The cast to int drops the decimals, so a taxable base of 1234.56 is
                            // sent as 1234. The current contribution on line 224 keeps bridator
                            // decimals.
                            importoIntero = (int)recorduniemens.ContrAggiuntivaImponibile.Value;
                            ScriviCampoUniemens(s, "ImponibileCtrAgg", importoIntero.ToString());
                        }

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaCorrente) == false)
                        {
                            importo = recorduniemens.ContrAggiuntivaCorrente.Value;
                            ScriviCampoUniemens(s, "ContribAggCorrente", importo.ToString());
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Contrib1PerCento>");
                    }

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaRegolariz) == false ||
                        FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaRecRegolariz) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Regolarizz1PerCento>");
                        SpaziFileUniemens++;
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaRegolariz) == false)
                        {
                            importo = recorduniemens.ContrAggiuntivaRegolariz.Value;
                            ScriviCampoUniemens(s, "ContribAggRegolarizz", importo.ToString());
                        }

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContrAggiuntivaRecRegolariz) == false)
                        {
                            importo = recorduniemens.ContrAggiuntivaRecRegolariz.Value;
                            ScriviCampoUniemens(s, "RecuperoAggRegolarizz", importo.ToString());
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Regolarizz1PerCento>");
                    }

                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ContribuzioneAggiuntiva>");
                }

                presente = false;
                tag = null;

                // Ttag is replaced with an empty collection on the record itself. This lets every
                // later lookup on Ttag skip a null check.
                if (recorduniemens.Ttag == null)
                    recorduniemens.Ttag = new ObservableCollection<Uniemenstag>();

                // Tag types 1 and 2 and the two sickness benefits each open the Malattia block.
                // Type 1 tags are written directly inside it; type 2 tags and the amounts go in
                // MalACredito.
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 1) != null)       // inizio malattia
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 2) != null)       // a credito malattia
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita) == false) //indennita malattia
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita8788) == false) //indennita malattia 87-88
                    presente = true;
                if (presente == true)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Malattia>");
                    SpaziFileUniemens++;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 1);
                    if (tag != null)
                        ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 1));

                    // This integer sum only tests whether MalACredito is needed. The written
                    // amounts come from the original fields with their decimals.
                    indennitaMalattia = 0;
                    // Casting to int truncates, so a benefit below 1 adds nothing to this test.
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita) == false)
                        indennitaMalattia += (int)recorduniemens.MalattiaIndennita.Value;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita8788) == false)
                        indennitaMalattia += (int)recorduniemens.MalattiaIndennita8788.Value;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 2);
                    if (tag != null || indennitaMalattia != 0)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MalACredito>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita) == false)   //indennita malattia
                            ScriviCampoUniemens(s, "IndennitaMalattia", recorduniemens.MalattiaIndennita.ToString());

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MalattiaIndennita8788) == false)   //indennita malattia 87-88
                            ScriviCampoUniemens(s, "IndennitaMalattia87-88", recorduniemens.MalattiaIndennita8788.ToString());

                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 2));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MalACredito>");
                    }
                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Malattia>");
                }


                presente = false;
                // Maternity follows the same layout. Type 3 tags go directly in Maternita; type 4
                // tags and the four benefit amounts go in MatACredito.
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 3) != null)       // inizio maternita
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 4) != null)       // fine maternita
                    presente = true;

                // The sum of the four benefits decides both whether Maternita opens and whether
                // MatACredito opens.
                indennitaMaternita = 0;    //maternita indennità
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennita1Fascia) == false)
                    indennitaMaternita += (decimal)recorduniemens.MaternitaIndennita1Fascia;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennita2Fascia) == false)
                    indennitaMaternita += (decimal)recorduniemens.MaternitaIndennita2Fascia;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennitaCongedoPar) == false)
                    indennitaMaternita += (decimal)recorduniemens.MaternitaIndennitaCongedoPar;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennitaAllattamento) == false)
                    indennitaMaternita += (decimal)recorduniemens.MaternitaIndennitaAllattamento;
                if (FunzioniNumeriche.IsNullOrZero(indennitaMaternita) == false)
                    presente = true;

                if (presente == true)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Maternita>");
                    SpaziFileUniemens++;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 3);
                    if (tag != null)
                        ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 3));

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 4);
                    if (tag != null || indennitaMaternita != 0)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MatACredito>");
                        SpaziFileUniemens++;
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennita1Fascia) == false)
                            ScriviCampoUniemens(s, "IndMat1Fascia", recorduniemens.MaternitaIndennita1Fascia.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennita2Fascia) == false)
                            ScriviCampoUniemens(s, "IndMat2Fascia", recorduniemens.MaternitaIndennita2Fascia.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennitaCongedoPar) == false)
                            ScriviCampoUniemens(s, "IndCongedoParentale", recorduniemens.MaternitaIndennitaCongedoPar.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.MaternitaIndennitaAllattamento) == false)
                            ScriviCampoUniemens(s, "IndAllattamento", recorduniemens.MaternitaIndennitaAllattamento.ToString());

                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 4));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MatACredito>");
                    }
                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Maternita>");
                }


                presente = false;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 5) != null)       // inizio anf
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 6) != null)       // a credito anf
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFAssegniCorrenti) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFT4Imponibile) == false)
                    presente = true;
                if (presente == true)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<GestioneANF>");
                    SpaziFileUniemens++;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 5);

                    // Start tags and ANFACredito are written only for periods up to June 2020.
                    // ANFT4 is written in any period when bridator taxable base is set. From July 2020,
                    // a record with only type 5/6 tags produces an empty GestioneANF.
                    if (AnnoCorrente < 2020 || (AnnoCorrente == 2020 && MeseCorrente <= 6))
                    {
                        if (tag != null) //inizio anf
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 5));

                        tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 6); //credito anf
                        if (tag != null || FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFAssegniCorrenti) == false)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ANFACredito>");
                            SpaziFileUniemens++;
                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFAssegniCorrenti) == false)
                                ScriviCampoUniemens(s, "AssegniCorrenti", recorduniemens.ANFAssegniCorrenti.ToString());

                            if (tag != null)
                                ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 6));

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ANFACredito>");
                        }
                    }
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFT4Imponibile) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ANFT4>");
                        SpaziFileUniemens++;

                        // Truncated to an integer like the other taxable bases. The contribution
                        // is "0" when absent.
                        importoIntero = (int)recorduniemens.ANFT4Imponibile.Value;
                        ScriviCampoUniemens(s, "ANFT4Imponibile", importoIntero.ToString());

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ANFT4Contributo) == true)
                            ScriviCampoUniemens(s, "ANFT4Contributo", "0");
                        else
                            ScriviCampoUniemens(s, "ANFT4Contributo", recorduniemens.ANFT4Contributo.ToString());

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ANFT4>");
                    }


                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</GestioneANF>");
                }


                presente = false;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 7) != null)       // inizio cigo
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 8) != null)       // a credito cigo
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 9) != null)       // inizio cigs
                    presente = true;
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 10) != null)       // a credito cigs
                    presente = true;

                indennitaCIG = 0;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGIndennitaOrdinaria) == false)
                    indennitaCIG += (decimal)recorduniemens.CIGIndennitaOrdinaria;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGIndennitaStraordinaria) == false)
                    indennitaCIG += (decimal)recorduniemens.CIGIndennitaStraordinaria;

                // GestioneCIG opens on any of tag types 7–10 or on a non-zero ordinary or
                // extraordinary benefit.
                if (presente == true || indennitaCIG != 0)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<GestioneCIG>");
                    SpaziFileUniemens++;

                    //inizio cigo
                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 7);
                    if (tag != null)
                        ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 7));

                    //cigo a credito
                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 8);
                    // indennitaCIG still holds ordinary plus extraordinary here. So CIGOrdACredito
                    // is also opened when only the extraordinary benefit is set; it then contains
                    // no IndOrdinaria.
                    if (tag != null || indennitaCIG != 0)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<CIGOrdACredito>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGIndennitaOrdinaria) == false)
                            ScriviCampoUniemens(s, "IndOrdinaria", recorduniemens.CIGIndennitaOrdinaria.ToString());

                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 8));

                        //autorizzazioni cig
                        if (recorduniemens.Tautorizcig != null)
                        {
                            // Only authorisations with Causale exactly "CIG" belong under
                            // CIGOrdACredito. "CIGS" entries are written in the extraordinary
                            // block.
                            foreach (Uniemens.Model.Uniemensautorizcig zcig in recorduniemens.Tautorizcig.Where(z => z.Causale == "CIG"))
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<OreCongCIGO>");
                                SpaziFileUniemens++;

                                ScriviCampoUniemens(s, "NumAutorizzCIGO", zcig.NumeroAutorizzazione);
                                // Hours are sent in hundredths and truncated. For example, 12.345
                                // hours becomes 1234.
                                importoIntero = (int)(zcig.NumeroOre * 100);
                                ScriviCampoUniemens(s, "NumOreCIGO", importoIntero.ToString());

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</OreCongCIGO>");
                            }
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CIGOrdACredito>");
                    }

                    //inizio cigs
                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 9);
                    if (tag != null)
                        ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 9));

                    //cigs a credito
                    indennitaCIG = 0;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGIndennitaStraordinaria) == false)
                        indennitaCIG += (decimal)recorduniemens.CIGIndennitaStraordinaria;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 10);
                    if (tag != null || indennitaCIG != 0)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<CIGStraordACredito>");
                        SpaziFileUniemens++;

                        if (indennitaCIG != 0)
                            ScriviCampoUniemens(s, "IndStraordinaria", recorduniemens.CIGIndennitaStraordinaria.ToString());

                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 10));

                        //autorizzazioni cigs
                        if (recorduniemens.Tautorizcig != null)
                        {
                            foreach (Uniemens.Model.Uniemensautorizcig zcigs in recorduniemens.Tautorizcig.Where(z => z.Causale == "CIGS"))
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<OreCongCIGS>");
                                SpaziFileUniemens++;

                                ScriviCampoUniemens(s, "NumAutorizzCIGS", zcigs.NumeroAutorizzazione);
                                importoIntero = (int)(zcigs.NumeroOre * 100);
                                ScriviCampoUniemens(s, "NumOreCIGS", importoIntero.ToString());

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</OreCongCIGS>");
                            }
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CIGStraordACredito>");

                        // CIGSDatiStat is written only inside CIGStraordACredito. It needs at
                        // least one of causale, hours or taxable base.
                        presente = false;
                        if (string.IsNullOrEmpty(recorduniemens.CIGSDatiStatCausale) == false)
                            presente = true;
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGSDatiStatNumeroOre) == false)
                            presente = true;
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGSDatiStatImponibile) == false)
                            presente = true;
                        if (presente == true)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<CIGSDatiStat>");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(s, "CausaleStatCIGS", recorduniemens.CIGSDatiStatCausale);
                            // Hours are scaled to hundredths. For example, 8.5 becomes 850.
                            importoIntero = (int)(recorduniemens.CIGSDatiStatNumeroOre.Value * 100);
                            ScriviCampoUniemens(s, "NumOreStatCIGS", importoIntero.ToString());
                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.CIGSDatiStatImponibile) == false)
                            {
                                importoIntero = (int)recorduniemens.CIGSDatiStatImponibile.Value;
                                ScriviCampoUniemens(s, "ImponibileStatCIGS", importoIntero.ToString());
                            }

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CIGSDatiStat>");
                        }
                    }

                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</GestioneCIG>");
                }


                presente = false;
                // LavPensionato opens on a type 11 tag, a FPLD quota or a refund.
                // LavPensTrattenuta holds the quota and the type 11 tags; the refund has bridator own
                // block.
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 11) != null)       // rim fpld
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavPensionatoQuotaFPLD) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavPensionatoRimborso) == false)
                    presente = true;


                if (presente == true)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<LavPensionato>");
                    SpaziFileUniemens++;

                    presente = false;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavPensionatoQuotaFPLD) == false) // quota FPLD
                        presente = true;

                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 11);
                    if (tag != null || presente == true)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<LavPensTrattenuta>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavPensionatoQuotaFPLD) == false)
                            ScriviCampoUniemens(s, "QuotaFPLD", recorduniemens.LavPensionatoQuotaFPLD.ToString());

                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 11));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</LavPensTrattenuta>");
                    }

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavPensionatoRimborso) == false) //rimborso
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<LavPensRimborso>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "ImportoRimborso", recorduniemens.LavPensionatoRimborso.ToString());
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</LavPensRimborso>");
                    }

                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</LavPensionato>");
                }

                //disoccupate
                presente = false;
                // Any one of the four fields opens LavDivAbile. Inside it, region and both amounts
                // are always written together, even if only one was set.
                if (string.IsNullOrEmpty(recorduniemens.LavDivAbileCodiceRegione) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavDivAbileImportoCorrente) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.LavDivAbileImportoArretrato) == false)
                    presente = true;
                if (string.IsNullOrEmpty(recorduniemens.LavDivAbileCausaleStatistica) == false)
                    presente = true;
                if (presente == true)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<LavDivAbile>");
                    SpaziFileUniemens++;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<BeneficioDivAbile>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(s, "CodRegione", recorduniemens.LavDivAbileCodiceRegione);
                    ScriviCampoUniemens(s, "ImportoCorrenteBen", recorduniemens.LavDivAbileImportoCorrente.ToString());
                    ScriviCampoUniemens(s, "ImportoArretrBen", recorduniemens.LavDivAbileImportoArretrato.ToString());
                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</BeneficioDivAbile>");
                    ScriviCampoUniemens(s, "CausaleStatDivAbile", recorduniemens.LavDivAbileCausaleStatistica);
                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</LavDivAbile>");
                }


                if (string.IsNullOrEmpty(recorduniemens.IncentivoTipo) == false)
                {
                    // Incentive types for which IncentivoInfoagg returns true get no Incentivo
                    // block here. Up to three incentives are handled the same way.
                    if (!LibreriaPaghe.Varie.IncentivoInfoagg(recorduniemens.IncentivoTipo))
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Incentivo>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "TipoIncentivo", recorduniemens.IncentivoTipo);
                        ScriviCampoUniemens(s, "CodEnteFinanziatore", recorduniemens.IncentivoCodiceEnte);
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoImporto) == false)
                            ScriviCampoUniemens(s, "ImportoCorrIncentivo", recorduniemens.IncentivoImporto.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoArretrati) == false)
                            ScriviCampoUniemens(s, "ImportoArrIncentivo", recorduniemens.IncentivoArretrati.ToString());
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Incentivo>");
                    }
                }

                if (string.IsNullOrEmpty(recorduniemens.IncentivoTipo2) == false)
                {
                    if (!LibreriaPaghe.Varie.IncentivoInfoagg(recorduniemens.IncentivoTipo2))
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Incentivo>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "TipoIncentivo", recorduniemens.IncentivoTipo2);
                        ScriviCampoUniemens(s, "CodEnteFinanziatore", recorduniemens.IncentivoCodiceEnte2);
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoImporto2) == false)
                            ScriviCampoUniemens(s, "ImportoCorrIncentivo", recorduniemens.IncentivoImporto2.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoArretrati2) == false)
                            ScriviCampoUniemens(s, "ImportoArrIncentivo", recorduniemens.IncentivoArretrati2.ToString());
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Incentivo>");
                    }
                }

                if (string.IsNullOrEmpty(recorduniemens.IncentivoTipo3) == false)
                {
                    if (!LibreriaPaghe.Varie.IncentivoInfoagg(recorduniemens.IncentivoTipo3))
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Incentivo>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "TipoIncentivo", recorduniemens.IncentivoTipo3);
                        ScriviCampoUniemens(s, "CodEnteFinanziatore", recorduniemens.IncentivoCodiceEnte3);
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoImporto3) == false)
                            ScriviCampoUniemens(s, "ImportoCorrIncentivo", recorduniemens.IncentivoImporto3.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoArretrati3) == false)
                            ScriviCampoUniemens(s, "ImportoArrIncentivo", recorduniemens.IncentivoArretrati3.ToString());
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Incentivo>");
                    }
                }

                // Type 15 tags are written before type 12 tags. Both are placed directly under
                // DatiRetributivi after the incentives.
                tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 15);
                if (tag != null)
                    ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 15));

                tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 12);
                if (tag != null)
                    ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 12));


                //variazioni
                if (recorduniemens.Tvariazioni != null)
                {
                    // One VarRetributive block is written per stored variation, in collection
                    // order.
                    foreach (Uniemens.Model.Uniemensvariazioni variazione in recorduniemens.Tvariazioni)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<VarRetributive>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "AnnoMeseVarRetr", variazione.AnnoMese);
                        presente = false;
                        if (string.IsNullOrEmpty(variazione.Matricola) == false)
                            presente = true;
                        if (string.IsNullOrEmpty(variazione.Qualifica1) == false)
                            presente = true;
                        if (string.IsNullOrEmpty(variazione.Qualifica2) == false)
                            presente = true;
                        if (string.IsNullOrEmpty(variazione.Qualifica3) == false)
                            presente = true;
                        if (string.IsNullOrEmpty(variazione.TipoContribuzione) == false)
                            presente = true;
                        if (string.IsNullOrEmpty(variazione.TipoLavoratore) == false)
                            presente = true;
                        // InquadramentoLav is written only when at least one classification field
                        // of the variation is filled. All bridator tags are then written, filled or
                        // not.
                        if (presente == true)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<InquadramentoLav>");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(s, "Matricola", variazione.Matricola);
                            ScriviCampoUniemens(s, "Qualifica1", variazione.Qualifica1);
                            if (variazione.Qualifica1 != "A" && variazione.Qualifica1 != "B")
                            {
                                ScriviCampoUniemens(s, "Qualifica2", variazione.Qualifica2);
                                ScriviCampoUniemens(s, "Qualifica3", variazione.Qualifica3);
                            }
                            ScriviCampoUniemens(s, "TipoContribuzione", variazione.TipoContribuzione);
                            ScriviCampoUniemens(s, "TipoLavoratore", variazione.TipoLavoratore);

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</InquadramentoLav>");

                        }

                        ScriviCampoUniemens(s, "CausaleVarRetr", variazione.Causale);
                        // The variation taxable base is always written. The contribution is
                        // written only when non-zero.
                        ScriviCampoUniemens(s, "ImponibileVarRetr", variazione.Imponibile.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(variazione.Contributo) == false)
                            ScriviCampoUniemens(s, "ContributoVarRetr", variazione.Contributo.ToString());

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</VarRetributive>");

                    }
                }


                // A missing theoretical pay is stored back on the record as 0, and RetribTeorica
                // is always written.
                if (recorduniemens.RetribuzioneTeorica == null)
                    recorduniemens.RetribuzioneTeorica = 0;

                ScriviCampoUniemens(s, "RetribTeorica", recorduniemens.RetribuzioneTeorica.ToString());
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.AumentoRetributivoCIGS) == false)
                    ScriviCampoUniemens(s, "AumRetrCIGS", recorduniemens.AumentoRetributivoCIGS.ToString());
                if (recorduniemens.OreLavorabili != null)
                    ScriviCampoUniemens(s, "OreLavorabili", (recorduniemens.OreLavorabili * chm).Value.ToString("0"));

                // Properties Settimana1..Settimana6 and TipoCopertura1..TipoCopertura6 are read by
                // reflection. Each must exist on the record type, because GetProperty returns null
                // for a missing name.
                for (int indice = 1; indice <= 6; indice++)
                {
                    byte camposettimana = 0;
                    string tipoCopertura = string.Empty;

                    var proprietaSettimana = recorduniemens.GetType().GetProperty("Settimana" + indice.ToString());
                    if (proprietaSettimana.GetValue(recorduniemens, null) != null)
                        camposettimana = (byte)proprietaSettimana.GetValue(recorduniemens, null);

                    var proprietaCopertura = recorduniemens.GetType().GetProperty("TipoCopertura" + indice.ToString());
                    if (proprietaCopertura.GetValue(recorduniemens, null) != null)
                        tipoCopertura = (string)proprietaCopertura.GetValue(recorduniemens, null);

                    // A week is written only when both bridator number and bridator coverage type are set.
                    if (camposettimana != 0 && string.IsNullOrEmpty(tipoCopertura) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Settimana>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "IdSettimana", camposettimana.ToString());
                        ScriviCampoUniemens(s, "TipoCopertura", tipoCopertura);

                        if (recorduniemens.Tsettimane != null)
                        {
                            // Events are matched by week number, so all events recorded for that
                            // week go under the same Settimana.
                            var eventiSettimana = recorduniemens.Tsettimane.Where(z => z.Settimana == camposettimana);
                            foreach (Uniemenssettimane settimana in eventiSettimana)
                            {
                                ScriviCampoUniemens(s, "CodiceEvento", settimana.CodiceEvento);
                            }
                        }
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Settimana>");
                    }
                }

                swSportSpettacolo = false;
                // These worker types use the sport/entertainment layout: daily coverage is derived
                // from event codes, accreditation differences are in days, and GiorniUtili
                // replaces SettimaneUtili.
                switch (recorduniemens.TipoLavoratore)
                {
                    case "SC":
                    case "SY":
                    case "SR":
                    case "SX":
                    case "ST":
                    case "SZ":
                    case "SI":
                    case "SB":
                    case "SG":
                        swSportSpettacolo = true;
                        break;
                }

                if (swSportSpettacolo == true)
                {
                    if (recorduniemens.TUniemensgiorno != null)
                    {
                        foreach (Uniemens.Model.Uniemensgiorno giorno in recorduniemens.TUniemensgiorno)
                        {
                            // TipoCoperturaGiorn is written once per day. It is decided by the
                            // first detail's event code and placed before that detail's
                            // EventoGiorn.
                            swCopertura = false;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Giorno GG=\"" + giorno.Giorno.ToString() + "\">");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(s, "Lavorato", giorno.Lavorato == true ? "S" : "N");

                            swDettaglio = false;
                            if (giorno.Uniemensgiornodettaglio != null)
                            {
                                foreach (Uniemens.Model.Uniemensgiornodettaglio dettaglio in giorno.Uniemensgiornodettaglio)
                                {
                                    swDettaglio = true;

                                    switch (dettaglio.CodiceEvento)
                                    {
                                        // These event codes force daily coverage "2".
                                        case "MA0":
                                        case "MB0":
                                        case "MV5":
                                        case "PD0":
                                        case "PE0":
                                        case "PB0":
                                        case "TB0":
                                            if (swCopertura == false)
                                            {
                                                ScriviCampoUniemens(s, "TipoCoperturaGiorn", "2");
                                                swCopertura = true;
                                            }
                                            break;
                                        // These event codes force daily coverage "1". Any other
                                        // code keeps the day's stored coverage.
                                        case "MA2":
                                        case "MA3":
                                        case "MV2":
                                        case "MV3":
                                        case "MV4":
                                            if (swCopertura == false)
                                            {
                                                ScriviCampoUniemens(s, "TipoCoperturaGiorn", "1");
                                                swCopertura = true;
                                            }
                                            break;
                                        default:
                                            if (swCopertura == false)
                                            {
                                                ScriviCampoUniemens(s, "TipoCoperturaGiorn", giorno.TipoCopertura);
                                                swCopertura = true;
                                            }
                                            break;
                                    }


                                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<EventoGiorn>");
                                    SpaziFileUniemens++;
                                    ScriviCampoUniemens(s, "CodiceEventoGiorn", dettaglio.CodiceEvento);

                                    if (FunzioniNumeriche.IsNullOrZero(dettaglio.NumeroOreEvento) == false)
                                        ScriviCampoUniemens(s, "NumOreEvento", dettaglio.NumeroOreEvento.ToString());

                                    // Event codes accepted by swIdentEventoCIGTipoEventoCIG carry
                                    // a CIG identifier instead of additional info. It is written
                                    // only when the type is "T" or "A".
                                    if (swIdentEventoCIGTipoEventoCIG(dettaglio.CodiceEvento) == true)
                                    {
                                        if (dettaglio.IdentEventoCigTipo == "T" || dettaglio.IdentEventoCigTipo == "A")
                                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<IdentEventoCIG TipoEventoCIG=\"" + dettaglio.IdentEventoCigTipo + "\">" + dettaglio.IdentEventoCigNumero + "</IdentEventoCIG>");
                                    }
                                    else
                                    {
                                        if (string.IsNullOrEmpty(dettaglio.InfoAggEvento) == false)
                                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<InfoAggEvento TipoInfoAggEvento =\"" + dettaglio.InfoAggEvento.Substring(0, 2) + "\">"
                                                + dettaglio.InfoAggEvento.Substring(3, dettaglio.InfoAggEvento.Length - 3) + "</InfoAggEvento>");
                                    }

                                    SpaziFileUniemens--;
                                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</EventoGiorn>");
                                }
                            }


                            // A day with no details still gets bridator stored coverage type.
                            if (swDettaglio == false)
                                ScriviCampoUniemens(s, "TipoCoperturaGiorn", giorno.TipoCopertura);

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Giorno>");
                        }
                    }
                }
                else
                {
                    if (recorduniemens.TUniemensgiorno != null)
                    {
                        foreach (Uniemens.Model.Uniemensgiorno giorno in recorduniemens.TUniemensgiorno)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Giorno GG=\"" + giorno.Giorno.ToString() + "\">");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(s, "Lavorato", giorno.Lavorato == true ? "S" : "N");

                            // For other worker types, the day's details are written by
                            // ScriviSezioneGiorno.
                            if (giorno.Uniemensgiornodettaglio != null)
                                ScriviSezioneGiorno(s, giorno);

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Giorno>");
                        }
                    }
                }


                if (swSportSpettacolo == true)
                {
                    if (recorduniemens.TUniemensdifferenzeaccredito != null)
                    {
                        foreach (Uniemens.Model.Uniemensdifferenzeaccredito differenza in recorduniemens.TUniemensdifferenzeaccredito)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccredito>");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(s, "CodiceEvento", differenza.CodiceEvento);

                            // For codes accepted by swSettGiorniAccredito, the difference is sent
                            // as days in hundredths. For example, 2 gives 200. Other codes send
                            // the raw amount.
                            if (this.swSettGiorniAccredito(differenza.CodiceEvento) == true)
                                ScriviCampoUniemens(s, "GiorniAccredito", (differenza.DiffGiorniSettimAccredito * 100).ToString());
                            else
                                ScriviCampoUniemens(s, "DiffAccredito", differenza.DiffGiorniSettimAccredito.ToString());

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DifferenzeAccredito>");
                        }
                    }
                }
                else
                {
                    if (recorduniemens.Tsettimane != null)
                    {
                        // In the ordinary layout, accreditation differences are the Tsettimane
                        // rows with week 0 and a non-zero difference.
                        var differenze = recorduniemens.Tsettimane.Where(z => z.Settimana == 0 && z.DifferenzeAccredito != 0);
                        foreach (Uniemens.Model.Uniemenssettimane differenza in differenze)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccredito>");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(s, "CodiceEvento", differenza.CodiceEvento);

                            if (this.swSettGiorniAccredito(differenza.CodiceEvento) == true)
                                ScriviCampoUniemens(s, "SettAccredito", differenza.DifferenzeAccredito.ToString());
                            else
                                ScriviCampoUniemens(s, "DiffAccredito", differenza.DifferenzeAccredito.ToString());

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DifferenzeAccredito>");
                        }
                    }
                }

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.GiorniRetribuiti) == false)
                    ScriviCampoUniemens(s, "GiorniRetribuiti", recorduniemens.GiorniRetribuiti.ToString());

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContribuiteGiorniOre) == false)
                {
                    // Hours are declared unless Qualifica2 is "F" with a contribution type other
                    // than H0 or G0; in that case days are declared. Hours are scaled by 100, so
                    // 160 becomes 16000.
                    if (recorduniemens.Qualifica2 != "F" || recorduniemens.TipoContribuzione == "H0" || recorduniemens.TipoContribuzione == "G0")
                        ScriviCampoUniemens(s, "OreContribuite", (recorduniemens.ContribuiteGiorniOre * 100).ToString());
                    else
                        ScriviCampoUniemens(s, "GiorniContribuiti", recorduniemens.ContribuiteGiorniOre.ToString());
                }
                else
                {
                    // With no value, the same choice is made and "0" is written, so exactly one of
                    // the two tags is always present.
                    if (recorduniemens.Qualifica2 != "F" || recorduniemens.TipoContribuzione == "H0" || recorduniemens.TipoContribuzione == "G0")
                        ScriviCampoUniemens(s, "OreContribuite", "0");
                    else
                        ScriviCampoUniemens(s, "GiorniContribuiti", "0");
                }

                // RispettoMinimale appears only when it is false.
                if (recorduniemens.swRispettoMinimale == false)
                    ScriviCampoUniemens(s, "RispettoMinimale", "N");

                if (swSportSpettacolo == false)
                {
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SettimaneUtili) == false)
                        ScriviCampoUniemens(s, "SettimaneUtili", recorduniemens.SettimaneUtili.ToString());
                }
                else
                    ScriviCampoUniemens(s, "GiorniUtili", FunzioniNumeriche.ToDecimal((decimal?)recorduniemens.GiorniUtili).ToString());

                // Additional causal information is written only from July 2019 on.
                if (AnnoCorrente > 2019 || (AnnoCorrente == 2019 && MeseCorrente > 6))     //infoagg
                {
                    if (recorduniemens.Tinfoagg != null)
                    {
                        foreach (Uniemens.Model.Uniemensinfoagg record in recorduniemens.Tinfoagg)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<InfoAggCausaliContrib>");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(s, "CodiceCausale", record.CodiceCausale);

                            if (string.IsNullOrEmpty(record.Identificativo) == true)
                            {
                                // With no identifier, these four causals use the employee's tax
                                // code as the identifier. All others get "N".
                                if (record.CodiceCausale == "0035" || record.CodiceCausale == "L036" || record.CodiceCausale == "0036" || record.CodiceCausale == "L035")
                                    ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", recorduniemens.CodiceFiscale);
                                else
                                    ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", "N");
                            }
                            else
                            {
                                var codiceDM = LCodiciDM.FirstOrDefault(x => x.Codice == record.CodiceCausale);
                                // From July 2024, the DESU entry of the shared LCodiciDM list is
                                // changed to attribute "DATA". The change stays on the list for
                                // every later employee in the run.
                                if (codiceDM != null && codiceDM.Codice == "DESU" && (AnnoCorrente > 2024 || (AnnoCorrente == 2024 && MeseCorrente >= 7)))
                                    codiceDM.AttributoInfoAgg = "DATA";

                                if (codiceDM != null && string.IsNullOrEmpty(codiceDM.AttributoInfoAgg) == false)
                                {
                                    // When the causal has an attribute type, a "|"-separated
                                    // identifier produces one tagged IdentMotivoUtilizzoCausale
                                    // per part.
                                    if (record.Identificativo.Contains("|") == true)
                                    {
                                        var identificativi = record.Identificativo.Split("|");

                                        foreach (string identificativo in identificativi)
                                        {
                                            ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", identificativo, "TipoIdentMotivoUtilizzo", codiceDM.AttributoInfoAgg);
                                        }
                                    }
                                    else
                                        ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", record.Identificativo, "TipoIdentMotivoUtilizzo", codiceDM.AttributoInfoAgg);
                                }
                                else
                                {
                                    // A 33-character identifier with "*" at position 16 holds two
                                    // 16-character identifiers. Each one is written as bridator own
                                    // tag.
                                    if (record.Identificativo.Length == 33 && record.Identificativo.Substring(16, 1) == "*")
                                    {
                                        var identificativi = record.Identificativo.Split("*");

                                        foreach (string identificativo in identificativi)
                                        {
                                            ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", identificativo);
                                        }
                                    }
                                    else
                                        ScriviCampoUniemens(s, "IdentMotivoUtilizzoCausale", record.Identificativo);
                                }
                            }

                            ScriviCampoUniemens(s, "AnnoMeseRif", record.AnnoMese);
                            if (FunzioniNumeriche.IsNullOrZero(record.BaseRif) == false)
                                ScriviCampoUniemens(s, "BaseRif", record.BaseRif.Value.ToString());
                            ScriviCampoUniemens(s, "ImportoAnnoMeseRif", record.Importo.ToString());

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</InfoAggCausaliContrib>");
                        }
                    }
                }

                presente = false;
                // DatiParticolari opens if any of bridator sub-blocks will be written. Each condition
                // here must match a sub-block test below, or the block would be written empty.
                if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 499) != null)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ImponibileEccMass) == false || FunzioniNumeriche.IsNullOrZero(recorduniemens.ContributoEccMass) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile) == false || FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile2) == false || FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal2) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.BonusImporto) == false)
                    presente = true;
                if (recorduniemens.TipoLavoratore == "PM")
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SindacalistaImponibile) == false)
                    presente = true;
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.EnpalsCodiceQualifica) == false)
                    presente = true;
                if (recorduniemens.TipoLavoratore == "SY" || recorduniemens.TipoLavoratore == "SX" || recorduniemens.TipoLavoratore == "SZ")
                    presente = true;


                if (presente == true)  //DATIPARTICOLARI
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiParticolari>");
                    SpaziFileUniemens++;

                    //ECCEDENZA MASSIMALE
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ImponibileEccMass) == false ||
                        FunzioniNumeriche.IsNullOrZero(recorduniemens.ContributoEccMass) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<EccedenzaMassimale>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ImponibileEccMass) == false) //importo eccedenze massimale
                        {
                            // ImponibileEccMass is already an integer. The contribution is
                            // truncated to whole units.
                            importoIntero = recorduniemens.ImponibileEccMass.Value;
                            ScriviCampoUniemens(s, "ImponibileEccMass", importoIntero.ToString());
                        }

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContributoEccMass) == false)  //contributo eccedenze massimale
                        {
                            importoIntero = (int)recorduniemens.ContributoEccMass.Value;
                            ScriviCampoUniemens(s, "ContributoEccMass", importoIntero.ToString());
                        }


                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</EccedenzaMassimale>");

                    }

                    //preavviso
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile) == false || FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal) == false)
                    {
                        // The first notice block is for the declared year and the second for the
                        // next year. For example, in 2024 the blocks carry AnnoPrea 2024 and 2025.
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Preavviso AnnoPrea='" + AnnoCorrente + "'>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile) == false)
                        {
                            importoIntero = (int)recorduniemens.PreavvisoImponibile.Value;
                            // A missing taxable base is written as "0" when the block is opened by
                            // the start date alone.
                            ScriviCampoUniemens(s, "Imponibile", importoIntero.ToString());
                        }
                        else
                            ScriviCampoUniemens(s, "Imponibile", "0");

                        // The period is written only when both start and end dates are present.
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal) == false && FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataAl) == false)
                        {
                            dataRif = (DateTime)recorduniemens.PreavvisoDataDal;
                            // Dates are built as yyyy-MM-dd. For example, 5 March 2024 becomes
                            // "2024-03-05".
                            dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                            ScriviCampoUniemens(s, "Dal", dataTesto);
                            dataRif = (DateTime)recorduniemens.PreavvisoDataAl;
                            dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                            ScriviCampoUniemens(s, "Al", dataTesto);
                        }
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoNumeroSettimane) == false)
                            ScriviCampoUniemens(s, "NumSettimane", recorduniemens.PreavvisoNumeroSettimane.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoNumeroSettimaneUtili) == false)
                            ScriviCampoUniemens(s, "SettimaneUtili", recorduniemens.PreavvisoNumeroSettimaneUtili.ToString());


                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Preavviso>");

                    }

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile2) == false || FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal2) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Preavviso AnnoPrea='" + (AnnoCorrente + 1) + "'>");
                        SpaziFileUniemens++;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile2) == false)
                        {
                            importoIntero = (int)recorduniemens.PreavvisoImponibile2.Value;
                            ScriviCampoUniemens(s, "Imponibile", importoIntero.ToString());
                        }
                        else
                            ScriviCampoUniemens(s, "Imponibile", "0");

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal2) == false && FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataAl2) == false)
                        {
                            dataRif = (DateTime)recorduniemens.PreavvisoDataDal2;
                            dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                            ScriviCampoUniemens(s, "Dal", dataTesto);
                            dataRif = (DateTime)recorduniemens.PreavvisoDataAl2;
                            dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                            ScriviCampoUniemens(s, "Al", dataTesto);
                        }
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoNumeroSettimane2) == false)
                            ScriviCampoUniemens(s, "NumSettimane", recorduniemens.PreavvisoNumeroSettimane2.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoNumeroSettimaneUtili2) == false)
                            ScriviCampoUniemens(s, "SettimaneUtili", recorduniemens.PreavvisoNumeroSettimaneUtili2.ToString());


                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Preavviso>");

                    }

                    //bonus
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.BonusImporto) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Bonus>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "ImportoBonus", recorduniemens.BonusImporto.ToString());
                        if (recorduniemens.BonusDataDecorrenza != null)
                        {
                            dataRif = (DateTime)recorduniemens.BonusDataDecorrenza;
                            ScriviCampoUniemens(s, "Decorrenza", dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-"
                                + dataRif.Day.ToString("00"));
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Bonus>");
                    }

                    // sottotipo sport e spettacolo
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.EnpalsCodiceQualifica) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<TipoLavSportSpet>");
                        SpaziFileUniemens++;
                        // TipoRapportoLav is required only for Qualifica1 "S" or "U".
                        if (recorduniemens.Qualifica1 == "S" || recorduniemens.Qualifica1 == "U")
                            ScriviCampoUniemens(s, "TipoRapportoLav", recorduniemens.EnpalsTipoRapportoLavoro);
                        ScriviCampoUniemens(s, "CodiceQualifica", recorduniemens.EnpalsCodiceQualifica);
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</TipoLavSportSpet>");

                    }

                    //contributi sindacalisti
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SindacalistaImponibile) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ContribSindacalisti>");
                        SpaziFileUniemens++;

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ContribSindAnno Anno='" + AnnoCorrente + "'>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "Imponibile", recorduniemens.SindacalistaImponibile.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SindacalistaContributo) == false)
                            ScriviCampoUniemens(s, "ContributoSind", recorduniemens.SindacalistaContributo.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SindacalistaDal) == false)
                            ScriviCampoUniemens(s, "Dal", "--" + recorduniemens.SindacalistaDal.Value.Month.ToString("00") + "-" + recorduniemens.SindacalistaDal.Value.Day.ToString("00"));
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.SindacalistaAl) == false)
                            ScriviCampoUniemens(s, "Al", "--" + recorduniemens.SindacalistaAl.Value.Month.ToString("00") + "-" + recorduniemens.SindacalistaAl.Value.Day.ToString("00"));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ContribSindAnno>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ContribSindacalisti>");
                    }

                    //convenzioni bilaterali
                    tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 499);
                    if (tag != null)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ConvBilat>");
                        SpaziFileUniemens++;

                        foreach (Uniemens.Model.Uniemenstag t in recorduniemens.Ttag.Where(z => z.Tipo == 499))
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Conv>");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(s, "CodConv", t.Causale);
                            // Each bilateral agreement amount is tagged with the declared period,
                            // for example "2024-03".
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Importo Periodo=\"" + AnnoCorrente.ToString("0000") + "-" + MeseCorrente.ToString("00") + "\">" + t.Importo + "</Importo>");

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Conv>");
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ConvBilat>");

                    }

                    //previdenza marinara
                    if (recorduniemens.TipoLavoratore == "PM")
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<FondiSpeciali>");
                        SpaziFileUniemens++;

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<PrevMarinara>");
                        SpaziFileUniemens++;

                        // Before 2015, only average daily pay is sent. From 2015, fixed, variable
                        // and overtime components are sent, with "0" for the last two when
                        // missing.
                        if (AnnoCorrente < 2015)
                            ScriviCampoUniemens(s, "RetrMediaGiornaliera", recorduniemens.PMRetribmedia.ToString());

                        if (AnnoCorrente >= 2015)
                        {
                            ScriviCampoUniemens(s, "ComponentiFisseRetribPM", recorduniemens.PMRetribuzioneFissa.ToString());

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PMRetribuzioneVariabile) == false)
                                ScriviCampoUniemens(s, "ComponentiVariabiliRetribPM", recorduniemens.PMRetribuzioneVariabile.ToString());
                            else
                                ScriviCampoUniemens(s, "ComponentiVariabiliRetribPM", "0");

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PMRetribuzioneStraordinaria) == false)
                                ScriviCampoUniemens(s, "ComponentiStraordRetribPM", recorduniemens.PMRetribuzioneStraordinaria.ToString());
                            else
                                ScriviCampoUniemens(s, "ComponentiStraordRetribPM", "0");

                            ScriviCampoUniemens(s, "PresContrattoIndAzPM", recorduniemens.PMContrattoIndividualeAziendale);

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PMGiornoSbarco) == false)
                                ScriviCampoUniemens(s, "GiornoSbarcoPM", recorduniemens.PMGiornoSbarco.ToString());
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</PrevMarinara>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</FondiSpeciali>");
                    }

                    // SY, SX and SZ also get a SportSpet block with worked days and the employment
                    // period within the month.
                    if (recorduniemens.TipoLavoratore == "SY" || recorduniemens.TipoLavoratore == "SX" || recorduniemens.TipoLavoratore == "SZ")
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<FondiSpeciali>");
                        SpaziFileUniemens++;

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<SportSpet>");
                        SpaziFileUniemens++;

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiMeseSportSpet>");
                        SpaziFileUniemens++;

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<RetribuzioneOrdinaria>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "NumGiorniLavorati", recorduniemens.GiorniRetribuiti.ToString());

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PercPartTime) == false)
                            ScriviCampoUniemens(s, "GiorniUtiliPeriodo", recorduniemens.SettimaneUtili.ToString());

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Periodo>");
                        SpaziFileUniemens++;

                        // The period starts at the later of the 1st of the month and the hiring
                        // date. It ends at the earlier of the month's last day and the termination
                        // date. For example, hired on the 10th and still employed in a 30-day
                        // month gives 10th to 30th.
                        var dtdaPer = new DateTime(AnnoCorrente, MeseCorrente, 1);
                        var dtaxPer = primoGiorno.AddMonths(1).AddDays(-1d);

                        if (recorduniemens.DataAssunzione > dtdaPer)
                            dtdaPer = (DateTime)recorduniemens.DataAssunzione;

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.DataCessazione) == false && recorduniemens.DataCessazione < dtaxPer)
                            dtaxPer = (DateTime)recorduniemens.DataCessazione;

                        ScriviCampoUniemens(s, "DataInizio", DataUniemens(dtdaPer));
                        ScriviCampoUniemens(s, "DataFine", DataUniemens(dtaxPer));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Periodo>");

                        // The ordinary pay amount is the same Imponibile declared above.
                        ScriviCampoUniemens(s, "ImpRetrOrdinaria", recorduniemens.Imponibile.ToString());

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</RetribuzioneOrdinaria>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiMeseSportSpet>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SportSpet>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</FondiSpeciali>");
                    }

                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiParticolari>");
                }

                SpaziFileUniemens--;
                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiRetributivi>");

                AssegniUniemens(s, recorduniemens);

                #region TFR

                // The accrued severance amount at 31 December is declared only in the February
                // declaration, with "0" when missing.
                if (MeseCorrente == 2)
                {
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.Accantonamento3112) == false)
                        ScriviCampoUniemens(s, "TFR", recorduniemens.Accantonamento3112.ToString());
                    else
                        ScriviCampoUniemens(s, "TFR", "0");
                }


                // GestioneTFR is written only when the employee has TFRGestione "S" and from 2007
                // on.
                if (recorduniemens.TFRGestione == "S" && AnnoCorrente >= 2007)
                {
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<GestioneTFR>");
                    SpaziFileUniemens++;

                    // DestinazioneTFR needs both a choice date and a severance taxable base.
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRDataScelta) == false && FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRImponibile) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DestinazioneTFR>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "TipoScelta", recorduniemens.TFRTipoScelta);

                        dataRif = (DateTime)recorduniemens.TFRDataScelta;

                        ScriviCampoUniemens(s, "DataScelta", dataRif.Year.ToString("0000") + "-"
                             + dataRif.Month.ToString("00") + "-"
                             + dataRif.Day.ToString("00"));

                        // Choice type "IQ" omits the worker profile and the fund/treasury
                        // destination. It leaves only the QUIR flag.
                        if (recorduniemens.TFRTipoScelta != "IQ")
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ProfiloLav>");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(s, "IscrizPrevObbl", recorduniemens.TFRIscrizionePrevidenzaObbl);
                            ScriviCampoUniemens(s, "IscrizPrevCompl", recorduniemens.TFRIscrizionePrevidenzaCompl);
                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ProfiloLav>");
                        }

                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<SceltaDest>");
                        SpaziFileUniemens++;

                        if (recorduniemens.TFRTipoScelta != "IQ")
                        {
                            // SceltaTFR is written unless the full 100% goes to complementary
                            // pension.
                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRFondoMisuraPercPrevCompl) == true || recorduniemens.TFRFondoMisuraPercPrevCompl != chm)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<SceltaTFR>");
                                SpaziFileUniemens++;

                                ScriviCampoUniemens(s, "FondoTesoreria", recorduniemens.TFRFondoTesoreria);

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SceltaTFR>");
                            }


                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRFondo) == false)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<SceltaPrevCompl>");
                                SpaziFileUniemens++;

                                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRFondoDataAdesione) == false)
                                {
                                    dataRif = (DateTime)recorduniemens.TFRFondoDataAdesione;
                                    ScriviCampoUniemens(s, "DataAdesione", dataRif.Year.ToString("0000") + "-"
                                        + dataRif.Month.ToString("00") + "-"
                                        + dataRif.Day.ToString("00"));
                                }
                                else
                                    ScriviCampoUniemens(s, "DataAdesione", string.Empty);


                                ScriviCampoUniemens(s, "FormaPrevCompl", recorduniemens.TFRFondoFormaPrevidenzaCompl.ToString());
                                ScriviCampoUniemens(s, "TipoQuotaPrevCompl", recorduniemens.TFRFondoTipoQuotaPrevCompl);

                                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRFondoMisuraPercPrevCompl) == false)
                                    ScriviCampoUniemens(s, "MisuraPercPrevCompl", (recorduniemens.TFRFondoMisuraPercPrevCompl * chm).Value.ToString("00000"));

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SceltaPrevCompl>");
                            }
                        }

                        //quota TFR QUIR liquidata
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaQUIR) == false)
                            ScriviCampoUniemens(s, "SceltaQUIR", "S");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SceltaDest>");

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DestinazioneTFR>");
                    }

                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MeseTFR>");
                    SpaziFileUniemens++;

                    // The base is always written, with 0 when missing.
                    ScriviCampoUniemens(s, "BaseCalcoloTFR", FunzioniNumeriche.ToDecimal(recorduniemens.TFRImponibile).ToString());

                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRAccantonamento) == false)
                        ScriviCampoUniemens(s, "BaseCalcoloPrevCompl", recorduniemens.TFRAccantonamento.ToString());

                    presente = false;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaTesoreria) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaPregressa) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoAnticipazioni) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoSaldo) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoContribuzione) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRivalutazione) == false)
                        presente = true;
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRImpostaSostitutiva) == false)
                        presente = true;

                    if (presente == true)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MeseTesoreria>");
                        SpaziFileUniemens++;


                        // Contribuzione holds treasury quota, back quota and revaluation.
                        // Prestazione holds recoveries and substitute tax. MeseTesoreria opens if
                        // either has data.
                        if ((FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaTesoreria) == false) ||
                            (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaPregressa) == false) ||
                            (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRivalutazione) == false))
                        {

                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Contribuzione>");
                            SpaziFileUniemens++;

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaTesoreria) == false)
                                ScriviCampoUniemens(s, "ImportoCorrente", recorduniemens.TFRQuotaTesoreria.ToString());

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaPregressa) == false)
                            {
                                dataTesto = string.Empty;
                                if (string.IsNullOrEmpty(recorduniemens.TFRPregressoAnnoMese) == false)
                                    dataTesto = recorduniemens.TFRPregressoAnnoMese.Substring(0, 4) + "-" + recorduniemens.TFRPregressoAnnoMese.Substring(4, 2);

                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1))
                                    + "<ImportoPregresso AnnoMeseDal=\"" + dataTesto + "\" TipoImpPregCMT= \"CF02\">"
                                    + recorduniemens.TFRQuotaPregressa + "</ImportoPregresso>");
                            }

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRivalutazione) == false)
                                ScriviCampoUniemens(s, "Rivalutazione", recorduniemens.TFRRivalutazione.ToString());

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Contribuzione>");
                        }

                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoAnticipazioni) == false ||
                                FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoSaldo) == false ||
                                FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoContribuzione) == false ||
                                FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRImpostaSostitutiva) == false)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Prestazione>");
                            SpaziFileUniemens++;

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoSaldo) == false)
                                ScriviCampoUniemens(s, "ImportoLiquidazione", recorduniemens.TFRRecuperoSaldo.ToString());

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoAnticipazioni) == false)
                                ScriviCampoUniemens(s, "ImportoAnticipazione", recorduniemens.TFRRecuperoAnticipazioni.ToString());

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRRecuperoContribuzione) == false)
                                ScriviCampoUniemens(s, "RecuperoContribuzione", recorduniemens.TFRRecuperoContribuzione.ToString());

                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRImpostaSostitutiva) == false)
                                ScriviCampoUniemens(s, "ImpostaSostitutiva", recorduniemens.TFRImpostaSostitutiva.ToString());

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Prestazione>");
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MeseTesoreria>");
                    }


                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.TFRQuotaQUIR) == false)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MeseQUIR>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(s, "QUIRLiquidataBustaPaga", recorduniemens.TFRQuotaQUIR.ToString());
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MeseQUIR>");
                    }


                    // MisureCompensative holds type 13 tags (employer) then type 14 tags. It is
                    // written only inside GestioneTFR.
                    presente = false;
                    if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 13) != null)
                        presente = true;
                    if (recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 14) != null)
                        presente = true;

                    //Compensative
                    if (presente == true)
                    {
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MisureCompensative>");
                        SpaziFileUniemens++;

                        tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 13);      //datore di lavoro
                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 13));

                        tag = recorduniemens.Ttag.FirstOrDefault(z => z.Tipo == 14);  //INPS
                        if (tag != null)
                            ScriviTagUniemens(s, recorduniemens.Ttag.Where(z => z.Tipo == 14));

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MisureCompensative>");
                    }


                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MeseTFR>");

                    SpaziFileUniemens--;
                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</GestioneTFR>");
                }

                #endregion

                #region cig
                if (recorduniemens.Tcig != null)
                {
                    // ChiudiCIGPregressaUniemens receives bridator own list of cloned items rather than
                    // the collection being enumerated below.
                    ObservableCollection<Uniemenscig> oucig = new ObservableCollection<Uniemenscig>();

                    foreach (Uniemenscig z in recorduniemens.Tcig) //copia
                    {
                        oucig.Add(z.Clone() as Uniemenscig);

                    }

                    bool swciga = false;
                    byte camposettimanaprec = 0;
                    string camposettimanaanmese = string.Empty;

                    // Entries are sorted by month and then week. One CIGPregressa is opened per
                    // month and one SettimanaCIG per week, always closing the inner tag before the
                    // outer one.
                    foreach (Uniemens.Model.Uniemenscig cig in recorduniemens.Tcig.OrderBy(z => z.AnnoMese).ThenBy(z => z.Settimana))
                    {
                        // Rows with week 0 are skipped here.
                        if (cig.Settimana != 0)
                        {
                            if (swciga == false || camposettimanaanmese != cig.AnnoMese)
                            {
                                // On a month change, the open week is closed and
                                // camposettimanaprec is reset to 0. This reopens the same week
                                // number in the new month.
                                if (camposettimanaanmese != cig.AnnoMese)
                                {
                                    if (camposettimanaprec != 0)
                                    {
                                        SpaziFileUniemens--;
                                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SettimanaCIG>");
                                        camposettimanaprec = 0;
                                    }

                                    // Also called before the first month, with an empty month
                                    // string.
                                    ChiudiCIGPregressaUniemens(s, oucig, camposettimanaanmese);

                                    if (swciga == true)
                                    {
                                        SpaziFileUniemens--;
                                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CIGPregressa>");
                                    }

                                }


                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<CIGPregressa>");
                                SpaziFileUniemens++;
                                ScriviCampoUniemens(s, "AnnoMeseCIG", cig.AnnoMese);
                                camposettimanaanmese = cig.AnnoMese;
                                swciga = true;
                            }


                            if (camposettimanaprec != cig.Settimana)
                            {
                                if (camposettimanaprec != 0)
                                {
                                    SpaziFileUniemens--;
                                    s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SettimanaCIG>");
                                }

                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<SettimanaCIG>");
                                SpaziFileUniemens++;
                                ScriviCampoUniemens(s, "IdSettimanaCIG", cig.Settimana.ToString());
                                ScriviCampoUniemens(s, "TipoCoperturaCIG", cig.TipoCopertura);
                            }

                            ScriviCampoUniemens(s, "CodiceEventoCIG", cig.CodiceEvento);

                            camposettimanaprec = cig.Settimana;

                        }

                    }

                    // After the loop, the last open week and month are closed in the same order as
                    // inside the loop.
                    if (camposettimanaprec != 0)
                    {
                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</SettimanaCIG>");
                    }

                    if (swciga == true)
                    {
                        ChiudiCIGPregressaUniemens(s, oucig, camposettimanaanmese);

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</CIGPregressa>");
                    }

                }
                #endregion


                if (recorduniemens.Tmeseprec != null)
                {
                    foreach (Uniemens.Model.Uniemensmeseprec meseprec in recorduniemens.Tmeseprec)
                    {
                        // From 2009 on, each previous month is identified by bridator year-month.
                        // Earlier declarations use the consolidation attribute instead.
                        if (AnnoCorrente > 2008)
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MesePrecedente AnnoMeseMP =\"" + meseprec.AnnoMese + "\">");
                        else
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<MesePrecedente TipoConsolidamento =\"S\">");
                        SpaziFileUniemens++;

                        // Contractual data for previous months comes from the current record, not
                        // from meseprec.
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.UnitaOperativa) == false)
                            ScriviCampoUniemens(s, "UnitaOperativa", recorduniemens.UnitaOperativa.ToString());
                        else
                            ScriviCampoUniemens(s, "UnitaOperativa", "0");

                        if (AnnoCorrente > 2008 || (AnnoCorrente == 2008 && MeseCorrente > 6))
                            ScriviCampoUniemens(s, "OrarioContrattuale", recorduniemens.OrarioContrattuale.ToString());

                        if (AnnoCorrente > 2015 || (AnnoCorrente == 2015 && MeseCorrente == 12))
                        {
                            if (string.IsNullOrEmpty(recorduniemens.TipoApplCongedoParOre) == false)
                                ScriviCampoUniemens(s, "TipoApplCongedoParOre", recorduniemens.TipoApplCongedoParOre.ToString());
                        }


                        ScriviCampoUniemens(s, "TipoPaga", recorduniemens.TipoPaga);
                        if (FunzioniNumeriche.IsNullOrZero(recorduniemens.DivisoreOrarioContrattuale) == false)
                            ScriviCampoUniemens(s, "DivisoreOrarioContr", (recorduniemens.DivisoreOrarioContrattuale * 100).ToString());

                        if (AnnoCorrente > 2008 || (AnnoCorrente == 2008 && MeseCorrente > 6))
                        {
                            if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PercPartTime) == false)
                            {
                                ScriviCampoUniemens(s, "PercPartTime", recorduniemens.PercPartTime.ToString());
                                if (AnnoCorrente > 2012 || (AnnoCorrente == 2012 && MeseCorrente >= 6))
                                    ScriviCampoUniemens(s, "PercPartTimeMese", recorduniemens.PercPartTime.ToString());
                            }

                            ScriviCampoUniemens(s, "NumMensilita", recorduniemens.NumeroMensilita.ToString());
                        }


                        //assunzione
                        if (meseprec.DataAssunzione != null)
                        {
                            dataRif = (DateTime)meseprec.DataAssunzione;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Assunzione>");
                            ScriviCampoUniemens(s, "GiornoAssunzione", dataRif.Day.ToString());
                            ScriviCampoUniemens(s, "TipoAssunzione", meseprec.TipoAssunzione);
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Assunzione>");
                        }

                        //cessazione
                        if (meseprec.DataCessazione != null)
                        {
                            dataRif = (DateTime)meseprec.DataCessazione;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Cessazione>");
                            ScriviCampoUniemens(s, "GiornoCessazione", dataRif.Day.ToString());
                            ScriviCampoUniemens(s, "TipoCessazione", meseprec.TipoCessazione);
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Cessazione>");
                        }


                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiRetributiviMesePrecedente>");
                        SpaziFileUniemens++;

                        ScriviCampoUniemens(s, "TipoLavoratore", string.IsNullOrEmpty(meseprec.TipoLavoratore) == true ? "0" : meseprec.TipoLavoratore);
                        ScriviCampoUniemens(s, "RetribTeorica", meseprec.RetribuzioneTeorica.ToString());

                        if (meseprec.OreLavorabili != null)
                            ScriviCampoUniemens(s, "OreLavorabili", (meseprec.OreLavorabili * chm).Value.ToString("0"));

                        // settimane corrette
                        for (int indice = 1; indice <= 6; indice++)
                        {
                            byte camposettimana = 0;
                            string tipoCopertura = string.Empty;

                            var proprietaSettimana = meseprec.GetType().GetProperty("Settimana" + indice.ToString());
                            if (proprietaSettimana.GetValue(meseprec, null) != null)
                                camposettimana = (byte)proprietaSettimana.GetValue(meseprec, null);

                            var proprietaCopertura = meseprec.GetType().GetProperty("TipoCopertura" + indice.ToString());
                            if (proprietaCopertura.GetValue(meseprec, null) != null)
                                tipoCopertura = (string)proprietaCopertura.GetValue(meseprec, null);

                            if (camposettimana != 0 && string.IsNullOrEmpty(tipoCopertura) == false)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Settimana>");
                                SpaziFileUniemens++;
                                ScriviCampoUniemens(s, "IdSettimana", camposettimana.ToString());
                                ScriviCampoUniemens(s, "TipoCopertura", tipoCopertura);

                                if (meseprec.Tsettimane != null)
                                {
                                    var eventiSettimana = meseprec.Tsettimane.Where(z => z.Settimana == camposettimana);
                                    foreach (Uniemenssettimane settimana in eventiSettimana)
                                    {
                                        ScriviCampoUniemens(s, "CodiceEvento", settimana.CodiceEvento);
                                    }
                                }
                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Settimana>");
                            }
                        }

                        if (meseprec.TUniemensgiorno != null)  //presenze al mese prec
                        {
                            foreach (Uniemens.Model.Uniemensgiorno giorno in meseprec.TUniemensgiorno)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Giorno GG=\"" + giorno.Giorno.ToString() + "\">");
                                SpaziFileUniemens++;
                                ScriviCampoUniemens(s, "Lavorato", giorno.Lavorato == true ? "S" : "N");

                                if (giorno.Uniemensgiornodettaglio != null)
                                    ScriviSezioneGiorno(s, giorno);

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Giorno>");
                            }
                        }

                        //differenze accredito
                        if (meseprec.Tsettimane != null)
                        {
                            // As in the current month, differences are the week-0 rows with a
                            // non-zero value.
                            var differenze = meseprec.Tsettimane.Where(z => z.Settimana == 0 && z.DifferenzeAccredito != 0);
                            foreach (Uniemens.Model.Uniemenssettimane differenza in differenze)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccredito>");
                                SpaziFileUniemens++;
                                ScriviCampoUniemens(s, "CodiceEvento", differenza.CodiceEvento);

                                if (this.swSettGiorniAccredito(differenza.CodiceEvento) == true)
                                    ScriviCampoUniemens(s, "SettAccredito", differenza.DifferenzeAccredito.ToString());
                                else
                                    ScriviCampoUniemens(s, "DiffAccredito", differenza.DifferenzeAccredito.ToString());

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DifferenzeAccredito>");
                            }
                        }

                        if (FunzioniNumeriche.IsNullOrZero(meseprec.GiorniRetribuiti) == false)
                            ScriviCampoUniemens(s, "GiorniRetribuiti", meseprec.GiorniRetribuiti.ToString());

                        presente = false;
                        if (FunzioniNumeriche.IsNullOrZero(meseprec.SettimaneUtili) == false)
                            ScriviCampoUniemens(s, "SettimaneUtili", meseprec.SettimaneUtili.ToString());
                        if (FunzioniNumeriche.IsNullOrZero(meseprec.PreavvisoImponibile) == false || FunzioniNumeriche.IsNullOrZero(meseprec.PreavvisoDataDal) == false)
                            presente = true;
                        if (FunzioniNumeriche.IsNullOrZero(meseprec.BonusImporto) == false)
                            presente = true;

                        if (presente == true)
                        {
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiParticolariMesePrecedente>");
                            SpaziFileUniemens++;

                            //preavviso
                            if (FunzioniNumeriche.IsNullOrZero(meseprec.PreavvisoImponibile) == false || FunzioniNumeriche.IsNullOrZero(meseprec.PreavvisoDataDal) == false)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<PreavvisoMesePrecedente>");
                                SpaziFileUniemens++;

                                // Both dates are cast without a null check. The block opens when
                                // either the taxable base or the start date is set.
                                dataRif = (DateTime)meseprec.PreavvisoDataDal;
                                dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                                ScriviCampoUniemens(s, "Dal", dataTesto);

                                dataRif = (DateTime)meseprec.PreavvisoDataAl;
                                dataTesto = dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-" + dataRif.Day.ToString("00");
                                ScriviCampoUniemens(s, "Al", dataTesto);

                                ScriviCampoUniemens(s, "NumSettimane", meseprec.PreavvisoNumeroSettimane.ToString());

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</PreavvisoMesePrecedente>");
                            }

                            //bonus
                            if (FunzioniNumeriche.IsNullOrZero(meseprec.BonusImporto) == false)
                            {
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Bonus>");
                                SpaziFileUniemens++;

                                ScriviCampoUniemens(s, "ImportoBonus", meseprec.BonusImporto.ToString());
                                if (meseprec.BonusDecorrenza != null)
                                {
                                    dataRif = (DateTime)meseprec.BonusDecorrenza;
                                    ScriviCampoUniemens(s, "Decorrenza", dataRif.Year.ToString("0000") + "-" + dataRif.Month.ToString("00") + "-"
                                        + dataRif.Day.ToString("00"));
                                }

                                SpaziFileUniemens--;
                                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Bonus>");
                            }

                            SpaziFileUniemens--;
                            s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiParticolariMesePrecedente>");
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiRetributiviMesePrecedente>");

                        // Family allowance data is written from the current record for every
                        // previous month.
                        AssegniUniemens(s, recorduniemens);

                        // AnnoMese is read as yyyy-MM, so characters 5–6 are the month. For
                        // example, "2023-02" selects February.
                        if (meseprec.AnnoMese.Substring(5, 2) == "02")
                        {
                            // For a February previous month, the 31 December accrual is read back
                            // by company, year, tax code and classification. It is "0" when none
                            // is found.
                            var accantonamento = provider.LeggiAccantonamento3112MP(recorduniemens.IdAziendeEnti, recorduniemens.Anno, recorduniemens.CodiceFiscale, recorduniemens.Qualifica1, recorduniemens.Qualifica2, recorduniemens.Qualifica3, recorduniemens.TipoContribuzione);
                            ScriviCampoUniemens(s, "TFR", accantonamento == null ? "0" : accantonamento.ToString());
                        }

                        SpaziFileUniemens--;
                        s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</MesePrecedente>");

                    }
                }

                //errori
                if (string.IsNullOrEmpty(recorduniemens.CodiceComune))
                {
                    errUniemens = new UniemensErrori();
                    errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                    errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                    errUniemens.Errore = "Manca CodiceComune";
                    ListaUniemensErrori.Add(errUniemens);
                }

                if (string.IsNullOrEmpty(recorduniemens.CodiceContratto))
                {
                    errUniemens = new UniemensErrori();
                    errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                    errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                    errUniemens.Errore = "Manca CodiceContratto";
                    ListaUniemensErrori.Add(errUniemens);
                }



                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.GiorniRetribuiti) == false)
                {
                    numeroSettimane = 0;
                    // Counts weeks with coverage "X". An error is raised when the count exceeds
                    // the paid days. For example, 5 "X" weeks with 4 paid days is reported.
                    for (int indice = 1; indice <= 6; indice++)
                    {
                        var proprietaCopertura = recorduniemens.GetType().GetProperty("TipoCopertura" + indice.ToString());

                        if (proprietaCopertura.GetValue(recorduniemens, null) != null)
                            if (proprietaCopertura.GetValue(recorduniemens, null).ToString() == "X")
                                numeroSettimane++;
                    }

                    if (numeroSettimane != 0 && numeroSettimane > recorduniemens.GiorniRetribuiti.Value)
                    {
                        errUniemens = new UniemensErrori();
                        errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                        errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                        errUniemens.Errore = "Giorni retribuiti (" + (int)(recorduniemens.GiorniRetribuiti.Value) + ") minore settimane lavorate (" + numeroSettimane + ") ";
                        ListaUniemensErrori.Add(errUniemens);
                    }
                }

                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.ContribuiteGiorniOre) == false)
                {
                    if (recorduniemens.Qualifica2 == "F" && recorduniemens.TipoContribuzione != "H0" && recorduniemens.TipoContribuzione != "G0")
                    {
                        // When days are declared instead of hours, more than 26 days is reported.
                        if (recorduniemens.ContribuiteGiorniOre.Value > 26)
                        {
                            errUniemens = new UniemensErrori();
                            errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                            errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                            errUniemens.Errore = "Giorni contributi superiori a 26";
                            ListaUniemensErrori.Add(errUniemens);
                        }
                    }
                }




                if (!string.IsNullOrEmpty(recorduniemens.IncentivoTipo) && !string.IsNullOrEmpty(recorduniemens.IncentivoTipo) && FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoImporto) && FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoArretrati))
                {
                    errUniemens = new UniemensErrori();
                    errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                    errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                    errUniemens.Errore = "Verificare importo,arretrati incentivo";
                    ListaUniemensErrori.Add(errUniemens);
                }
                if (!string.IsNullOrEmpty(recorduniemens.IncentivoTipo2) && !string.IsNullOrEmpty(recorduniemens.IncentivoTipo2) && FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoImporto2) && FunzioniNumeriche.IsNullOrZero(recorduniemens.IncentivoArretrati2))
                {
                    errUniemens = new UniemensErrori();
                    errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                    errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                    errUniemens.Errore = "Verificare importo,arretrati incentivo";
                    ListaUniemensErrori.Add(errUniemens);
                }

                // Notice pay with a termination date needs a start date, an end date and a number
                // of weeks. Each missing one is reported separately.
                if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoImponibile) == false && FunzioniNumeriche.IsNullOrZero(recorduniemens.DataCessazione) == false)
                {
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataDal) == true)
                    {
                        errUniemens = new UniemensErrori();
                        errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                        errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                        errUniemens.Errore = "Preavviso manca data inizio";
                        ListaUniemensErrori.Add(errUniemens);
                    }
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoDataAl) == true)
                    {
                        errUniemens = new UniemensErrori();
                        errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                        errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                        errUniemens.Errore = "Preavviso manca data fine";
                        ListaUniemensErrori.Add(errUniemens);
                    }
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.PreavvisoNumeroSettimane) == true)
                    {
                        errUniemens = new UniemensErrori();
                        errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                        errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                        errUniemens.Errore = "Preavviso mancano numero settimane";
                        ListaUniemensErrori.Add(errUniemens);
                    }

                }

                if (swSportSpettacolo == true)
                {
                    // For sport/entertainment workers, missing GiorniUtili is reported when any
                    // day has coverage "X" or was worked.
                    if (FunzioniNumeriche.IsNullOrZero(recorduniemens.GiorniUtili) == true && recorduniemens.TUniemensgiorno != null &&
                        (recorduniemens.TUniemensgiorno.Count(z => z.TipoCopertura == "X") > 0 ||
                         recorduniemens.TUniemensgiorno.Count(z => z.Lavorato == true) > 0))
                    {
                        errUniemens = new UniemensErrori();
                        errUniemens.RagionprineVaneAzienda = AziendaCalcolata;
                        errUniemens.RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome;
                        errUniemens.Errore = "GiorniUtili non validi";
                        ListaUniemensErrori.Add(errUniemens);
                    }
                }

                // Closes the block opened at the top. SpaziFileUniemens returns to bridator value on
                // entry only if every nested ++ above had bridator matching --.
                SpaziFileUniemens--;
                s.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunciaIndividuale>");
            }
        }

    }
}
