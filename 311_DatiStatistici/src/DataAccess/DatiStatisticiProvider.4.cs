using System;
using System.Collections.Generic;
using System.Linq;

using System.Collections.ObjectModel;

using DatiStatistici.Model;
using DatiStatistici.VVModel;

using GestioneAnagrafica.Model;
using Libreria.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

using LibreriaPaghe.CalcolaMinimi;
using LibreriaPaghe.CalcolaMinimi.Model;

namespace DatiStatistici.DataAccess
{
    public partial class DatiStatisticiProvider
    {
        
        internal ObservableCollection<DatiBiennali> CaricaDatiBiennali(DatiStatisticiVVM model)
        {
            DateTime datainizioanno = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 1, 1);
            DateTime datafineanno = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 12, 31);
            DateTime datainizioannoprec = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente - 1, 1, 1);
            DateTime datafineannoprec = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente - 1, 12, 31);
            DatiStatistici.Model.DatiStatistici dati = model.DatiStatisticiCorrente;

            ObservableCollection<DatiBiennali> risultato = new ObservableCollection<DatiBiennali>();

            LibreriaPaghe.DatiVariabili dativariabili = new LibreriaPaghe.DatiVariabili(dati.AnnoCorrente, dati.MeseCorrente);
            LibreriaPaghe.CalcolaMinimi.Model.Minimi minimipre = new LibreriaPaghe.CalcolaMinimi.Model.Minimi();

            using (LibreriaDBContext c = new LibreriaDBContext())
            {
                // Timeout esteso a 500 secondi perché la query carica in un colpo rapporti,
                // varianti, cedolini e presenze.
                c.Database.SetCommandTimeout(500);
                // Rapporti dell'azienda assunti entro l'anno e non cessati prima del 1° gennaio;
                // il filtro sull'anno di DataAssunzione include anche gli assunti a dicembre.
                var lista = from rapporto in c.rapportilavoro
                            where rapporto.IdAzienda == model.DatiStatisticiCorrente.Azienda.Id &&
                                 rapporto.DataAssunzione.Year <= model.DatiStatisticiCorrente.AnnoCorrente &&
                                 (rapporto.DataLicenziamento == null ||
                                 rapporto.DataLicenziamento >= datainizioanno)
                            select new
                            {
                                Rapporto = rapporto,
                                Anagrafica = rapporto.anagrafica,
                                Attivita = from attivita in rapporto.rapportilavorovarianti
                                           select new
                                           {
                                               Id = attivita.Id,
                                               Decorrenza = attivita.Decorrenza,
                                               OrePartTime = attivita.OrePartTime,
                                               DataFine = attivita.DataFine,
                                               TipologiaUnilav = attivita.TipologiaUnilav,
                                               CodiceLivello = attivita.livelli.Codice,
                                               Qualifica = attivita.qualifiche.QualificaAssicurativa,
                                               CodiceCNEL = attivita.contratti.CodiceCNEL,
                                               NumeroMensilita = attivita.contratti.NumeroMensilita,
                                               OreSettimanali = attivita.contratti.OreSettimanali,
                                               Cedolini = from cedolini in attivita.cedolini
                                                          where cedolini.cedolinitipi.MeseCompetenza / 100 == model.DatiStatisticiCorrente.AnnoCorrente
                                                          select new
                                                          {
                                                              Cedolino = cedolini,
                                                              Presenze = from presenze in cedolini.presenze
                                                                         select new
                                                                         {
                                                                             Presenza = presenze,
                                                                             CodicePresenza = presenze.presenzecodici
                                                                         }
                                                          }
                                           }
                            };





                foreach (var rapporto in lista)
                {
                    // La variante di riferimento è l'ultima con decorrenza entro il 31 dicembre
                    // dell'anno; senza di essa il rapporto non compare nel risultato.
                    var attivitabase = rapporto.Attivita.Where(o => o.Decorrenza <= datafineanno)
                                                        .OrderByDescending(o => o.Decorrenza).FirstOrDefault();

                    if (attivitabase != null)
                    {
                        string qualifica = string.Empty;
                        switch (attivitabase.Qualifica)
                        {
                            case "3":
                            case "9":
                                qualifica = "D";
                                break;
                            case "5":
                                qualifica = "A";
                                break;
                            case "1":
                            case "O":
                            case "W":
                                qualifica = "O";
                                break;
                            case "2":
                            case "Y":
                            case "R":
                                qualifica = "I";
                                break;
                            case "Q":
                                qualifica = "Q";
                                break;
                        }

                        // Si scartano anche le varianti senza livello, perché il livello è
                        // obbligatorio nella riga.
                        if (!string.IsNullOrEmpty(qualifica) && attivitabase.CodiceLivello != null)
                        {

                            DatiBiennali riga = new DatiBiennali();
                            riga.IdRapporto = rapporto.Rapporto.Id;
                            riga.Qualifica = qualifica;
                            if (rapporto.Anagrafica.swInabile.GetValueOrDefault()) riga.swDisabile = true;
                            riga.Livello = attivitabase.CodiceLivello;
                            riga.Sesso = rapporto.Anagrafica.Sesso;

                            if (rapporto.Rapporto.DataLicenziamento != null &&
                                rapporto.Rapporto.DataLicenziamento.Value.Year == model.DatiStatisticiCorrente.AnnoCorrente)
                            {
                                riga.LicenziamentoAnno = rapporto.Rapporto.TipoLicenziamentoUniemens;
                                // Cessazione nell'anno senza tipo Uniemens: si registra il codice
                                // di ripiego "9".
                                if (string.IsNullOrEmpty(riga.LicenziamentoAnno)) riga.LicenziamentoAnno = "9";
                            }

                            if (rapporto.Rapporto.DataAssunzione.Year == model.DatiStatisticiCorrente.AnnoCorrente) riga.swAssuntoAnno = true;
                            riga.CCNL = attivitabase.CodiceCNEL;
                            // Part-time solo se le ore part-time sono valorizzate, diverse da zero
                            // e inferiori all'orario settimanale del contratto; zero o null
                            // indicano tempo pieno.
                            if (Libreria.FunzioniNumeriche.ToDecimal(attivitabase.OrePartTime) != 0 &&
                                attivitabase.OrePartTime < attivitabase.OreSettimanali)
                                riga.swPT = true;

                            riga.TipoAssunzione = "I";
                            // Determinato se c'è una data termine prevista, tranne per la
                            // categoria A, che resta sempre indeterminata.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(rapporto.Rapporto.DataTerminePrevista) && qualifica != "A")
                                riga.TipoAssunzione = "D";

                            // Promozione = cambio di livello rispetto alla variante immediatamente
                            // precedente, a prescindere dall'anno in cui è avvenuto.
                            var attivitaprec = rapporto.Attivita.Where(o => o.Decorrenza < attivitabase.Decorrenza)
                                                   .OrderByDescending(o => o.Decorrenza).FirstOrDefault();
                            if (attivitaprec != null)
                            {
                                if (attivitaprec.CodiceLivello != attivitabase.CodiceLivello) riga.swPromozione = true;
                            }


                            // Si riparte da null per non confrontare la prima variante con l'esito
                            // del calcolo della promozione.
                            attivitaprec = null;
                            foreach (var attivita in rapporto.Attivita.OrderBy(o => o.Decorrenza))
                            {
                                // Si valuta solo il cambio verso una variante aperta o chiusa
                                // nell'anno corrente; la prima variante non ha precedente e viene
                                // saltata. Il confronto è sempre con lo stato part-time finale
                                // della riga, non con la variante corrente, e l'ultima transizione
                                // utile sovrascrive le precedenti.
                                if (attivitaprec != null &&
                                    (attivita.DataFine == null ||
                                    attivita.DataFine.Value.Year == model.DatiStatisticiCorrente.AnnoCorrente))
                                {
                                    if (Libreria.FunzioniNumeriche.ToDecimal(attivitaprec.OrePartTime)!= 0  &&
                                        attivitaprec.OrePartTime < attivitaprec.OreSettimanali)
                                    {
                                        if (!riga.swPT)
                                            riga.Trasformazione = "PT-TP";
                                    }
                                    else
                                    {
                                        if (riga.swPT)
                                            riga.Trasformazione = "TP-PT";
                                    }
                                }
                                attivitaprec = attivita;
                            }

                            attivitaprec = null;
                            foreach (var attivita in rapporto.Attivita.OrderBy(o => o.Decorrenza))
                            {
                                if (attivitaprec != null &&
                                    (attivita.DataFine == null ||
                                    attivita.DataFine.Value.Year == model.DatiStatisticiCorrente.AnnoCorrente))
                                {
                                    // Conta come passaggio da tempo determinato a indeterminato
                                    // solo se il rapporto oggi risulta a tempo indeterminato e la
                                    // variante precedente era di tipologia UniLav A.02.00 o
                                    // A.02.01. Questo ciclo gira dopo quello part-time, quindi
                                    // "TD-TI" sovrascrive un'eventuale trasformazione PT/TP.
                                    if (riga.TipoAssunzione == "I" && 
                                       (attivitaprec.TipologiaUnilav == "A.02.00" || attivitaprec.TipologiaUnilav == "A.02.01"))
                                        riga.Trasformazione = "TD-TI" ;
                                }
                                attivitaprec = attivita;
                            }


                            // Ore e straordinari si accumulano su tutte le varianti del rapporto,
                            // non solo su quella di riferimento.
                            foreach (var attivita in rapporto.Attivita)
                            {                                
                                if (attivita.Decorrenza<= datafineannoprec &&
                                    attivita.DataFine>= datafineannoprec)
                                {
                                    // Retribuzione di riferimento dell'anno precedente, calcolata
                                    // per copertura mensilità con mese 1; se più varianti coprono
                                    // il 31 dicembre dell'anno prima, vince l'ultima iterata. Una
                                    // variante con DataFine nulla non soddisfa mai il confronto e
                                    // non produce retribuzione iniziale.
                                    minimipre = CalcolaMinimi.Calcola(attivita.Id, TipoCalcolo.CoperturaMensilita, dati.AnnoCorrente - 1, 1, null);
                                    // Retribuzione annua = mensile per numero mensilità del
                                    // contratto, ad esempio 1.500 × 14 = 21.000;
                                    // NumeroMensilita.Value solleva eccezione se il contratto non
                                    // lo valorizza.
                                    riga.RetribuzioneIniziale = minimipre.RetribuzioneMensile * attivita.NumeroMensilita.Value;
                                }
                                foreach (var cedolino in attivita.Cedolini)
                                {
                                    riga.OreLavorate += Libreria.FunzioniNumeriche.ToDecimal(cedolino.Cedolino.OreLavorate);
                                    if (cedolino.Presenze != null)
                                    {
                                        foreach (var presenza in cedolino.Presenze)
                                        {
                                            // Gli straordinari sono le presenze con codice di tipo
                                            // 21; le presenze senza codice vengono ignorate.
                                            if (presenza.CodicePresenza != null && presenza.CodicePresenza.Tipo==21)
                                            {
                                                riga.OreStraordinarie += Libreria.FunzioniNumeriche.ToDecimal(presenza.Presenza.Valore);
                                            }
                                        }
                                    }
                                }



                            }

                            risultato.Add(riga);
                        }
                    }
                }


            }

            return risultato;

        }
    }
}
