using CalcoliMensili.DataAccess;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System;
using System.Linq;
using Libreria;
using CalcoliMensili.Model;

namespace CalcoliMensili.VVModel
{
    public partial class CalcoliMensiliVVM : INotifyPropertyChanged
    {
        private void IncentivoInfoAgg(Uniemensdipendenti ud, String Tipo, decimal? arretrati, int idrapporto)
        {
            // Null or zero arrears add nothing.
            if (FunzioniNumeriche.IsNullOrZero(arretrati)) return;
            Incentiviinps incentivo = ListaIncentiviInps.FirstOrDefault(x => 
                                                            x.Codice == Tipo);
            if (incentivo == null) return;
            String codiceevento = Tipo;
            Codicidm causale = ListaCodicidm.FirstOrDefault(x => x.Codice == Tipo);
            // When the incentive code itself is not flagged for extra details, the arrears cause
            // code of the incentive is used, and it must be flagged too.
            if (causale == null || (causale.swInfoAgg == null || causale.swInfoAgg == false))
            {
                causale = ListaCodicidm.FirstOrDefault(x => x.Codice == incentivo.CausaleArretrati);
                if (causale == null || (causale.swInfoAgg == null || causale.swInfoAgg == false)) return;
                else codiceevento = causale.Codice;
            }
            if (codiceevento == string.Empty) return;
            ObservableCollection<Rapportilavoroincentivi>  incen = provider.CercaIncentiviArretrati(idrapporto,Tipo);            
            // Without stored arrears rows the whole amount goes into one entry for the current
            // month, marked "N".
            if (incen.Count() == 0)
            {
                String annomeserif = AnnoCorrente.ToString("0000") + "-" + MeseCorrente.ToString("00");
                ud.InfoAgg.Add(new Uniemensinfoagg()
                {
                    Identificativo = "N",
                    AnnoMese = annomeserif,
                    CodiceCausale = codiceevento,
                    Importo = arretrati.Value
                });
            }
            else
            {
                foreach (Rapportilavoroincentivi incentivi in incen)
                {
                    // AnnoMese is stored as yyyymm, so 202403 gives "2024-03".
                    String annomeserif = (incentivi.AnnoMese / 100).ToString("0000") + "-" + (incentivi.AnnoMese % 100).ToString("00");
                    String identificativo = "N";
                    causale = ListaCodicidm.FirstOrDefault(x => x.Codice == codiceevento);
                    if (causale != null && causale.AttributoInfoAgg == "DATA")
                    {
                        // DATA codes get a dashed date, while GI36, GI48, INDO and TURI get the
                        // same date without dashes.
                        identificativo = provider.PrendiDataGI36(idrapporto).ToString("yyyy-MM-dd");
                    }
                    else if (
                    (codiceevento == "GI36" ||
                    codiceevento == "GI48" ||
                    codiceevento == "INDO") ||
                    codiceevento == "TURI")
                    identificativo = provider.PrendiDataGI36(idrapporto).ToString("yyyyMMdd");
                    // Entries are keyed by month and cause code; arrears rows for the same month
                    // add into one entry.
                    Uniemensinfoagg info = ud.InfoAgg.FirstOrDefault(x => x.AnnoMese == annomeserif &&
                                                                           x.CodiceCausale == codiceevento);
                    if (info == null)
                    {

                        ud.InfoAgg.Add(new Uniemensinfoagg()
                        {
                            Identificativo = identificativo,
                            AnnoMese = annomeserif,
                            CodiceCausale = codiceevento,
                            Importo = incentivi.ImportoArretrati.Value
                        });
                    }
                    else ud.InfoAgg.First(x => x.AnnoMese == annomeserif &&
                                                x.CodiceCausale == codiceevento).Importo += incentivi.ImportoArretrati.Value;
                }
            }
        }

        private void IncentivoInfoAggCorrente(Uniemensdipendenti ud, String codiceevento, decimal importo, int idrapporto)
        {   
            IncentivoInfoAggCorrente(ud, codiceevento, importo, idrapporto,null);
        }
        private void IncentivoInfoAggCorrente(Uniemensdipendenti ud, String codiceevento, decimal importo, int idrapporto, string protocollo)
        {
            // A zero amount adds nothing and leaves an existing entry as it is.
            if (importo == 0) return;
            String annomeserif = AnnoCorrente.ToString("0000") + "-" + MeseCorrente.ToString("00");
            String identificativo = "N";
            Codicidm causale = ListaCodicidm.FirstOrDefault(x => x.Codice == codiceevento);
            // Only codes flagged swInfoAgg produce an extra detail; unknown codes are skipped.
            if (causale == null || (causale.swInfoAgg == null || causale.swInfoAgg == false)) return;
            // The attribute of the code decides what goes in Identificativo: a dashed date for
            // DATA, the caller's protocol for PROTOCOLLO, which may be null in the four-argument
            // overload.
            if (causale != null && causale.AttributoInfoAgg == "DATA")
            {
                identificativo = provider.PrendiDataGI36(idrapporto).ToString("yyyy-MM-dd");
            }
            else  if(causale != null && causale.AttributoInfoAgg == "PROTOCOLLO")
            {
                identificativo = protocollo;
            }
            else if (causale.Codice == "DESU" && (AnnoCorrente > 2024 || (AnnoCorrente == 2024 && MeseCorrente >= 7)))
            {
                identificativo = provider.PrendiDataAssunzione(idrapporto).ToString("yyyy-MM-dd");
            }
            else if (causale.Codice == "DPMI")
            {
                identificativo = provider.PrendiDataAssunzione(idrapporto).ToString("yyyy-MM-dd");
            }
            else if (
                   (codiceevento == "GI36" ||
                   codiceevento == "GI48" ||
                   codiceevento == "INDO") ||
                   codiceevento == "TURI")
                identificativo = provider.PrendiDataGI36(idrapporto).ToString("yyyyMMdd");
            Uniemensinfoagg info = ud.InfoAgg.FirstOrDefault(x => x.AnnoMese == annomeserif &&
                                                                   x.CodiceCausale == codiceevento);
            if (info == null)
            {
                
                ud.InfoAgg.Add(new Uniemensinfoagg()
                {
                    Identificativo = identificativo,
                    AnnoMese = annomeserif,
                    CodiceCausale = codiceevento,
                    Importo = importo
                });
            }
            else
            {
                // A repeat of the same code and month replaces the amount, except for DESU and
                // DPMI, which add up across calls.
                if(codiceevento != "DESU" && codiceevento != "DPMI") info.Importo = importo; 
                else info.Importo += importo;
            }
        }

        /// <summary>
        /// Four codes count as employment incentives on their own; any other code is left to the
        /// library check.
        /// </summary>
        private bool swIncentivoOccupazione(String codiceincentivo)
        {
            bool b = false;
            switch (codiceincentivo)
            {
                case "DL76":
                case "DI79":
                case "DI67":
                case "DI45":
                    b = true;
                    break;
                default:
                    b = LibreriaPaghe.Varie.IncentivoCompreso(codiceincentivo);
                    break;
            }
            return b;
        }


        /// <summary>
        /// Finds the summary for the company activity, employment, qualification, cost centre,
        /// current month and payslip type, or creates it and adds it to the list, so later calls
        /// add to the same summary.
        /// </summary>
        private Prospetticontabili IdentificaProspettiContabili(Cedolini cedolino)
        {
            Prospetticontabili pc = ListaProspettiContabili.FirstOrDefault(z =>
                                        z.IdAziendeAttivita == cedolino.Variante.IdAziendeAttivita 
                                        && z.IdRapportoLavoro == cedolino.Variante.IdRapportoLavoro 
                                        && z.IdQualifica == cedolino.Qualifica.Id
                                        && z.IdCentroCosto == cedolino.IdCentroCosto
                                        && z.Anno == AnnoCorrente 
                                        && z.Mese == MeseCorrente 
                                        && z.TipoElaborazione == cedolino.TipoCedolino.Tipo);
            if (pc == null)
            {
                pc = new Prospetticontabili();
                pc.IdAziendeAttivita = cedolino.Variante.IdAziendeAttivita;
                pc.IdRapportoLavoro = cedolino.Variante.IdRapportoLavoro;
                pc.IdQualifica = cedolino.Qualifica.Id;
                pc.IdCentroCosto = cedolino.IdCentroCosto;
                pc.Anno = AnnoCorrente;
                pc.Mese = (Byte) MeseCorrente;
                pc.TipoElaborazione = cedolino.TipoCedolino.Tipo;
                pc.ProspettiContabiliDettaglio = new ObservableCollection<Prospetticontabilidettaglio>();
                pc.ProgressivoAssunzione = cedolino.Rapporto.ProgressivoAssunzione;
                pc.Dipendente = cedolino.Anagrafica.RagionprineVane;
                pc.DataAssunzione = cedolino.Rapporto.DataAssunzione;
                ListaProspettiContabili.Add(pc);
            }
            return pc;
        }

        /// <summary>
        /// Rows from this data are always filed as ordinary processing "O" and matched without
        /// qualification or cost centre, so they can land on a summary made by the payslip
        /// overloads for any qualification.
        /// </summary>
        private Prospetticontabili IdentificaProspettiContabili(DatiRestituzioneSUD dato)
        {
            Prospetticontabili pc = ListaProspettiContabili.FirstOrDefault(z =>
                                        z.IdAziendeAttivita == dato.IdAttivita
                                        && z.IdRapportoLavoro == dato.IdRapporto
                                        && z.Anno == AnnoCorrente
                                        && z.Mese == MeseCorrente
                                        && z.TipoElaborazione == "O");
            if (pc == null)
            {
                pc = new Prospetticontabili();
                pc.IdAziendeAttivita = dato.IdAttivita;
                pc.IdRapportoLavoro = dato.IdRapporto;
                pc.IdQualifica = dato.IdQualifica;
                pc.Anno = AnnoCorrente;
                pc.Mese = (Byte)MeseCorrente;
                pc.TipoElaborazione = "O";
                pc.ProspettiContabiliDettaglio = new ObservableCollection<Prospetticontabilidettaglio>();
                ListaProspettiContabili.Add(pc);
            }
            return pc;
        }

        /// <summary>
        /// Same as the payslip lookup but always uses ordinary processing "O", whatever the payslip
        /// type.
        /// </summary>
        private Prospetticontabili IdentificaProspettiContabiliOrdinario(Cedolini cedolino)
        {
            Prospetticontabili pc = ListaProspettiContabili.FirstOrDefault(z =>
                                        z.IdAziendeAttivita == cedolino.Variante.IdAziendeAttivita
                                        && z.IdRapportoLavoro == cedolino.Variante.IdRapportoLavoro
                                        && z.IdQualifica == cedolino.Qualifica.Id
                                        && z.IdCentroCosto == cedolino.IdCentroCosto
                                        && z.Anno == AnnoCorrente
                                        && z.Mese == MeseCorrente
                                        && z.TipoElaborazione == "O");
            if (pc == null)
            {
                pc = new Prospetticontabili();
                pc.IdAziendeAttivita = cedolino.Variante.IdAziendeAttivita;
                pc.IdRapportoLavoro = cedolino.Variante.IdRapportoLavoro;
                pc.IdQualifica = cedolino.Qualifica.Id;
                pc.IdCentroCosto = cedolino.IdCentroCosto;
                pc.Anno = AnnoCorrente;
                pc.Mese = (Byte)MeseCorrente;
                pc.TipoElaborazione = "O";
                pc.ProspettiContabiliDettaglio = new ObservableCollection<Prospetticontabilidettaglio>();
                pc.ProgressivoAssunzione = cedolino.Rapporto.ProgressivoAssunzione;
                pc.Dipendente = cedolino.Anagrafica.RagionprineVane;
                pc.DataAssunzione = cedolino.Rapporto.DataAssunzione;
                ListaProspettiContabili.Add(pc);
            }
            return pc;
        }

        private void ProspettoContabileAggiungi(Prospetticontabili pc, string sezione, short rigo, bool operazione, decimal? valore)
        {
            ProspettoContabileAggiungi(pc, sezione,null, rigo, operazione, valore);
        }

        private void ProspettoContabileAggiungi(Prospetticontabili pc, string sezione, byte? sottosezione, short rigo, bool operazione, decimal? valore)
        {
            // Line CI/7 is never written directly, only derived below from SA sub-section 2 lines
            // 8 to 17, so a direct call for it is ignored.
            if (sezione == "CI" && rigo == 7) return;
            // Null or zero amounts never create an empty detail line.
            if (valore == null || valore == 0) return;
            Prospetticontabilidettaglio dettaglio;
            // A null sub-section matches only lines without a sub-section, so the same section and
            // line number under different sub-sections stay separate detail lines.
            if(sottosezione == null) dettaglio = pc.ProspettiContabiliDettaglio.FirstOrDefault(z =>
                                                                                    z.Sezione == sezione &&
                                                                                    z.SottoSezione == null &&
                                                                                    z.Rigo == rigo);
            else dettaglio = pc.ProspettiContabiliDettaglio.FirstOrDefault(z =>
                                                                                    z.Sezione == sezione &&
                                                                                    z.SottoSezione == sottosezione &&
                                                                                    z.Rigo == rigo);
            if (dettaglio == null)
            {
                dettaglio = new Prospetticontabilidettaglio();
                dettaglio.Sezione = sezione;
                dettaglio.SottoSezione = sottosezione;
                dettaglio.Rigo = rigo;
                dettaglio.Valore1 = 0;
                dettaglio.Valore2 = 0;
                pc.ProspettiContabiliDettaglio.Add(dettaglio);
            }
            // When operazione is true the amount goes to Valore2, otherwise to Valore1; both start
            // at zero so += never works on null.
            if (operazione) dettaglio.Valore2 += valore;
            else dettaglio.Valore1 += valore;
            // Every amount added to SA sub-section 2 lines 8 to 17 is mirrored into CI line 7 in
            // Valore1 only: a Valore2 amount is subtracted and a Valore1 amount is added, so CI/7
            // holds the net of the two columns.
            if (sezione == "SA" && sottosezione == 2 && (rigo>= 8 && rigo <= 17))
            {
                // When swEsclusioneAnfDm is set, lines 8 and 9 stay out of the CI/7 total; lines
                // 10 to 17 are always carried over.
                if (!(swEsclusioneAnfDm && (rigo >= 8 && rigo <= 9)))
                {
                    dettaglio = pc.ProspettiContabiliDettaglio.FirstOrDefault(z =>
                        z.Sezione == "CI" && z.Rigo == 7);
                    if (dettaglio == null)
                    {
                        dettaglio = new Prospetticontabilidettaglio();
                        dettaglio.Sezione = "CI";
                        dettaglio.Rigo = 7;
                        dettaglio.Valore1 = 0;
                        dettaglio.Valore2 = 0;
                        pc.ProspettiContabiliDettaglio.Add(dettaglio);
                    }
                    if (operazione) dettaglio.Valore1 -= valore;
                    else dettaglio.Valore1 += valore;
                }
            }
            // The description is set on every call that touches CI/16, not only when the line is
            // created.
            if (sezione=="CI" && rigo == 16) dettaglio.Descrizione = "Trattenuta pensionati";
        }
    }
}
