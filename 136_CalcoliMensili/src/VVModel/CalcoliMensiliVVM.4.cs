using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using CalcoliMensili.DataAccess;
using CalcoliMensili.Model;
using GestioneAnagrafica.BusinessLogic;
using static Libreria.FunzioniNumeriche;
using static Libreria.Funzioni;

namespace CalcoliMensili.VVModel
{
    public partial class CalcoliMensiliVVM : INotifyPropertyChanged
    {

        private CalcoliMensiliProvider provider;
        public ObservableCollection<Codicidm> ListaCodicidm { get; set; }
        public ObservableCollection<Incentiviinps> ListaIncentiviInps { get; set; }
        public bool swCalcolaTotaliPosizione { get; set; }

        /// <summary>
        /// Rebuilds ListaDettagliodm from scratch on every call, then sets the debit, credit and
        /// balance totals of the return. Quadro "B" rows count as debit and "D" rows as credit.
        /// Rows with a null quadro count toward neither total.
        /// </summary>
        public void CalcolaTotaliPosizione(Posizioni posizione, int anno, int mese, bool swcalcolo)
        {
            decimal TotaleRecuperoSaldo = 0, TotaleRecuperoAnticipazioni = 0, TotaleRecuperoOrigine = 0, TotaleRecuperoImpostaSostitutiva = 0;
            decimal TotaleTfrPerManc = 0, TFRManc = 0;

            posizione.ListaDettagliodm = new ObservableCollection<Dettagliodm>();
            // Heirs are removed from the position's employee list itself, not just skipped, so
            // later readers of posizione.Dipendenti no longer see them.
            posizione.Dipendenti = new ObservableCollection<Uniemensdipendenti>(posizione.Dipendenti.Where(x => !x.swErede));

            foreach (var dip in posizione.Dipendenti)
            {
                // Employees flagged as CIG-only entries contribute no rows and no severance-fund
                // amounts to this return.
                if (dip.swUniemensCig == true) continue;
                string qualifica = dip.Qualifica1;
                qualifica += dip.TipoContribuzione;

                // qualifica deve avere 3 caratteri
                if (qualifica.Length < 3) qualifica = qualifica.PadRight(3, '0');

                // When the minimum is not met, the suffix is "A" for Qualifica2 "P" and "M"
                // otherwise.
                if(dip.swRispettoMinimale == false)
                {
                    if (dip.Qualifica2 == "P") qualifica += "A"; else qualifica += "M";
                }
                 
                if (!string.IsNullOrEmpty(dip.TipoApprendistato))
                {
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", dip.TipoApprendistato, 1, null, dip.Imponibile, null);
                }
                AggiungiDettagliodm(posizione.ListaDettagliodm, "B", qualifica, dip.Qualifica1, dip.Qualifica2, dip.Qualifica3, dip.TipoContribuzione, null, dip.ContribuiteGiorniOre, dip.Imponibile, dip.Contributo);
                // registro anche i contributi ANF T4
                if (!(dip.ANFT4Imponibile).IsNullOrZero())
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", dip.Qualifica1 + "T4", null, null, (int)dip.ANFT4Imponibile, dip.ANFT4Contributo);



                if (!(dip.ContributoEccMass).IsNullOrZero())
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", qualifica, dip.Qualifica1, dip.Qualifica2, dip.Qualifica3, "98", null, 0, dip.ImponibileEccMass, dip.ContributoEccMass);

                AggiungiDettagliodm(posizione.ListaDettagliodm, null, "M950", null, null, (int?)dip.ContrAggiuntivaImponibile, dip.ContrAggiuntivaCorrente);

                AggiungiDettagliodm(posizione.ListaDettagliodm, null, "M951", null, null, null, dip.ContrAggiuntivaRegolariz);

                AggiungiDettagliodm(posizione.ListaDettagliodm, null, "L951", null, null, null, dip.ContrAggiuntivaRecRegolariz);


                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0035", null, null, null, dip.ANFAssegniCorrenti);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0052", null, null, null, dip.MalattiaIndennita);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "M053", null, null, null, dip.MaternitaIndennita1Fascia);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0053", null, null, null, dip.MaternitaIndennita2Fascia);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0054", null, null, null, dip.MalattiaIndennita8788);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "D800", null, null, null, dip.MaternitaIndennitaAllattamento);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "L050", null, null, null, dip.MaternitaIndennitaCongedoPar);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "L000", null, null, null, dip.LavPensionatoRimborso);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "0023", null, null, null, dip.LavPensionatoQuotaFPLD);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "CF01", null, null, null, dip.TFRQuotaTesoreria);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "CF02", null, null, null, dip.TFRQuotaPregressa);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0039", null, null, null, dip.CIGIndennitaOrdinaria);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0040", null, null, null, dip.CIGIndennitaStraordinaria);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "M112", null, null, null, dip.ContributoFondoSostitutivo);

                if (!string.IsNullOrEmpty(dip.IncentivoCodiceEnte)) AggiungiIncentivo(posizione, dip.IncentivoTipo, dip.IncentivoImporto, dip.IncentivoArretrati, dip.IncentivoCodiceEnte);

                if (!string.IsNullOrEmpty(dip.IncentivoCodiceEnte2)) AggiungiIncentivo(posizione, dip.IncentivoTipo2, dip.IncentivoImporto2, dip.IncentivoArretrati2, dip.IncentivoCodiceEnte2);

                if (!string.IsNullOrEmpty(dip.IncentivoCodiceEnte3)) AggiungiIncentivo(posizione, dip.IncentivoTipo3, dip.IncentivoImporto3, dip.IncentivoArretrati3, dip.IncentivoCodiceEnte3);



                if (!string.IsNullOrEmpty(dip.CIGSDatiStatCausale))
                {
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", dip.CIGSDatiStatCausale, 1, (int?)dip.CIGSDatiStatNumeroOre, (int?)dip.CIGSDatiStatImponibile, null);
                }

                // These quotas form the ceiling used below to split the severance-fund recoveries.
                if (dip.TFRQuotaTesoreria != null) TFRManc += dip.TFRQuotaTesoreria.Value;
                if (dip.TFRQuotaPregressa != null) TFRManc += dip.TFRQuotaPregressa.Value;
                if (dip.TFRRecuperoAnticipazioni != null) TotaleRecuperoAnticipazioni += dip.TFRRecuperoAnticipazioni.Value;
                if (dip.TFRRecuperoSaldo != null) TotaleRecuperoSaldo += dip.TFRRecuperoSaldo.Value;
                if (dip.TFRRecuperoImpostaSostitutiva != null) TotaleRecuperoImpostaSostitutiva += dip.TFRRecuperoImpostaSostitutiva.Value;


                // Aggiungo i Tags del dipendente
                foreach (var tag in dip.Tags)
                {
                    AggiungiDettagliodm(posizione.ListaDettagliodm, null, tag.Causale, (int?)tag.NumeroDipendenti, (int?)tag.Valore, (int?)tag.Imponibile, tag.Importo);
                }

                // Aggiungo Info Aggiuntive
                foreach (var ui in dip.InfoAgg)
                {
                    // ELAM, ELA3, ELA2 le converto nei codici INPS
                    switch (ui.CodiceCausale)
                    {
                        case "ELAM":
                            {
                                var codice = "L558";
                                // Amounts whose AnnoMese is not the processed month ("yyyy-MM") go
                                // to the arrears causale instead of the current one. The same rule
                                // applies to ELA3 and ELA2 below.
                                if (ui.AnnoMese != anno.ToString("0000") + "-" + mese.ToString("00")) codice = "L559";
                                AggiungiDettagliodm(posizione.ListaDettagliodm, null, codice, null, null, null, ui.Importo);
                                break;
                            }
                        case "ELA3":
                            {
                                var codice = "L591";
                                if (ui.AnnoMese != anno.ToString("0000") + "-" + mese.ToString("00")) codice = "L592";
                                AggiungiDettagliodm(posizione.ListaDettagliodm, null, codice, null, null, null, ui.Importo);
                                break;
                            }
                        case "ELA2":
                            {
                                var codice = "L593";
                                if (ui.AnnoMese != anno.ToString("0000") + "-" + mese.ToString("00")) codice = "L594";
                                AggiungiDettagliodm(posizione.ListaDettagliodm, null, codice, null, null, null, ui.Importo);
                                break;
                            }
                        // Info Agguntive in Causali Nuove
                        default:
                            var codicedm = ListaCodicidm.FirstOrDefault(x => x.Codice == ui.CodiceCausale);
                            // se la causale prende gli incentivi INPS non aggiungo le Info Agguntive
                            if (codicedm?.swInfoAggContributivo == true)
                            {
                                var incinps = ListaIncentiviInps.FirstOrDefault(x => x.Codice == codicedm.Codice);
                                if(incinps is null) AggiungiDettagliodm(posizione.ListaDettagliodm, null, ui.CodiceCausale, null, null, null, ui.Importo);
                            }
                            break;
                    }
                }

                // Aggiungo anche gli altri contributi
                if (dip.Variazioni != null)
                {
                    foreach (var varuni in dip.Variazioni)
                    {
                        switch (varuni.Causale)
                        {
                            case "FRIBEN":
                                AggiungiDettagliodm(posizione.ListaDettagliodm, null, "L490", null, null, null, varuni.Contributo);
                                break;
                        }
                    }
                }
            }

            // Caps the severance-fund recoveries at the treasury and prior-period quotas collected
            // this month (TFRManc). Advance recoveries are applied first and the balance recovery
            // gets what is left. Example: TFRManc 1000, advances 300, balance 900: advances stay
            // 300, TFRManc drops to 700, balance becomes 700 and the remaining 200 goes to
            // TotaleRecuperoOrigine.
            if (TotaleRecuperoSaldo + TotaleRecuperoAnticipazioni > TFRManc)
            {
                // Advances alone exceed the quotas. The excess moves to TotaleTfrPerManc, and
                // advances are cut to the quotas, leaving nothing for the balance recovery.
                // Example: TFRManc 500, advances 800: PA10 is 500, PA20 is 300, and any balance
                // recovery all becomes PF20.
                if (TotaleRecuperoAnticipazioni > TFRManc)
                {
                    TotaleTfrPerManc = TotaleRecuperoAnticipazioni - TFRManc;
                    TotaleRecuperoAnticipazioni = TFRManc;
                    TFRManc = 0;
                }
                else
                {
                    if (TotaleRecuperoAnticipazioni > 0) TFRManc -= TotaleRecuperoAnticipazioni;
                }

                // When TFRManc is zero here, the whole balance recovery moves to
                // TotaleRecuperoOrigine and TotaleRecuperoSaldo becomes zero.
                if (TotaleRecuperoSaldo > TFRManc)
                {
                    TotaleRecuperoOrigine = TotaleRecuperoSaldo - TFRManc;
                    TotaleRecuperoSaldo = TFRManc;
                    TFRManc = 0;
                }
            }

            // Aggiungo i Tags Azienda
            if (swCalcolaTotaliPosizione)
            {
                if (TotaleRecuperoSaldo != 0) RegistraTag(posizione.Denuncia.Tags, "PF10", null, null, null, TotaleRecuperoSaldo);
                if (TotaleRecuperoOrigine != 0) RegistraTag(posizione.Denuncia.Tags, "PF20", null, null, null, TotaleRecuperoOrigine);
                if (TotaleRecuperoImpostaSostitutiva != 0) RegistraTag(posizione.Denuncia.Tags, "PF30", null, null, null, TotaleRecuperoImpostaSostitutiva);
                if (TotaleRecuperoAnticipazioni != 0) RegistraTag(posizione.Denuncia.Tags, "PA10", null, null, null, TotaleRecuperoAnticipazioni);
                if (TotaleTfrPerManc != 0) RegistraTag(posizione.Denuncia.Tags, "PA20", null, null, null, TotaleTfrPerManc);
            }

            foreach (var tag in posizione.Denuncia.Tags)
            {
                // Arrotondo gli EEG a decimi
                if (swcalcolo)
                {
                    if (tag.Causale == "M900" || tag.Causale == "M980")
                    {
                        decimal temp = 10;
                        // The cast truncates instead of rounding, so Imponibile holds the amount
                        // in tenths without the rest. Example: Importo 12.37 gives 123. The stored
                        // row is updated only when the value differs, to avoid needless writes.
                        var it = (int)(tag.Importo * temp);
                        if (tag.Imponibile != it)
                        {
                            tag.Imponibile = it;
                            provider.CorreggiImponibileM900(tag.Id, it);
                        }
                    }
                }

                AggiungiDettagliodm(posizione.ListaDettagliodm, null, tag.Causale, (int?)tag.NumeroDipendenti, (int?)tag.Valore, (int?)tag.Imponibile, tag.Importo);
            }

            // Inserisco le CIG Azienda
            if (posizione.Denuncia.UniemensCIGAzienda is not null)
            {
                foreach (var cig in posizione.Denuncia.UniemensCIGAzienda)
                {
                    if (!cig.Importo.IsNullOrZero())
                    {
                        switch (cig.Tipo)
                        {
                            case "O":
                                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0039", null, null, null, cig.Importo);
                                break;
                            case "C":
                            case "S":
                                var codiceCausale = "0040";
                                // The fifth character of the authorisation number picks the
                                // causale, so NumeroAutorizzazione must be at least five
                                // characters long, or Substring throws.
                                if (cig.NumeroAutorizzazione.Substring(4, 1) == "5") codiceCausale = "L040";
                                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", codiceCausale, null, null, null, cig.Importo);
                                break;
                            case "D":
                                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "G802", null, null, null, cig.Importo);
                                break;
                        }
                    }
                    // Aggiungo i Tags
                    foreach (var tag in cig.Tags)
                    {
                        AggiungiDettagliodm(posizione.ListaDettagliodm, null, tag.Causale, (int?)tag.NumeroDipendenti, (int?)tag.Valore, (int?)tag.Imponibile, tag.Importo);
                    }
                }
            }

            // Aggiungo aliquote FIS
            foreach (var cf in posizione.ListaCodiciFiscali)
            {
                // Characters 10-11 of the tax code are the day of birth, and for women 40 is added
                // to it. Any value above "31" is therefore counted as FE00, otherwise MA00. This
                // is an ordinal string comparison of two digits, and the code must be at least 11
                // characters long.
                if (string.Compare(cf.Substring(9, 2), "31") > 0)
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "FE00", 1, null, null, null);
                else
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "MA00", 1, null, null, null);
            }

            // Aggiungo la forza aziendale
            AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "FZ00", (int)posizione.Denuncia.ForzaAziendale, null, null, null);

            // Arrotondo i totali all'unità di euro secondo le istruzioni INPS 
            var tEBD = posizione.ListaDettagliodm.Where(x => x.Quadro == "B").Select(x => x.Importo).Sum();
            posizione.Denuncia.TotaleADebito = (int)Arrotonda(tEBD, 0);

            var tEBC = posizione.ListaDettagliodm.Where(x => x.Quadro == "D").Select(x => x.Importo).Sum();
            posizione.Denuncia.TotaleACredito = (int)Arrotonda(tEBC, 0);

            posizione.Denuncia.Saldo = posizione.Denuncia.TotaleADebito - posizione.Denuncia.TotaleACredito;
        }

        /// <summary>
        /// If the incentive type is not configured, a message box warns the user and a fallback
        /// causale is derived from the entity code, so the row is still written. Zero or null
        /// amounts add no row.
        /// </summary>
        private void AggiungiIncentivo(Posizioni posizione, string incentivoTipo, decimal? incentivoImporto, decimal? incentivoArretrati, string incentivoCodiceEnte)
        {
            var ii = ListaIncentiviInps.FirstOrDefault(x => x.Codice == incentivoTipo);
            if (ii is null)
            {
                MessageBox.Show("Manca incentivo "+incentivoTipo);
                // With no configured incentive, the causale is built from characters 2-3 of the
                // entity code. Arrears add 30 to that number. Example: entity code "X05" gives
                // H805 for the current amount and H835 for arrears. The entity code must be at
                // least three characters, and the arrears path needs those characters to be
                // numeric.
                if (!incentivoImporto.IsNullOrZero()) AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "H8" + incentivoCodiceEnte.Substring(1, 2), null, null, null, incentivoImporto);
                if (!incentivoArretrati.IsNullOrZero()) AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "H8" + (30 + Convert.ToInt32(incentivoCodiceEnte.Substring(1, 2))).ToString("00"), null, null, null, incentivoArretrati);
            }
            else
            {
                if (!incentivoImporto.IsNullOrZero()) AggiungiDettagliodm(posizione.ListaDettagliodm, "D", ii.CausaleCorrente, null, null, null, incentivoImporto);
                if (!incentivoArretrati.IsNullOrZero()) AggiungiDettagliodm(posizione.ListaDettagliodm, "D", ii.CausaleArretrati, null, null, null, incentivoArretrati);
            }

        }

        /// <summary>
        /// Overload for rows with no qualification fields. Those fields are passed as empty
        /// strings.
        /// </summary>
        private void AggiungiDettagliodm(ObservableCollection<Dettagliodm> ListaDettagliodm, string quadro, string codice, int? dipendenti, int? valore, int? imponibile, decimal? importo)
        {
            AggiungiDettagliodm(ListaDettagliodm, quadro, codice, "", "", "", "", dipendenti, valore, imponibile, importo);
        }
    }
}
