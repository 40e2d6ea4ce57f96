using System;
using System.Collections.Generic;
using System.Linq;
using DatiStatistici.Model;
using DatiStatistici.VVModel;
using System.Collections.ObjectModel;
using Libreria;
using Libreria.GestioneDati;
using Libreria.Model;
using Libreria.GestioneTabelle;
using Controlli;

namespace DatiStatistici.DataAccess
{
    public partial class DatiStatisticiProvider
    {
        public ObservableCollection<DatiStatisticiStampa> CaricaDatiStatistici( Model.DatiStatistici datiStatistici, DatiStatisticiVVM model )
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipiPresenze = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ObservableCollection<DatiStatisticiStampa> recordsStatistica = new ObservableCollection<DatiStatisticiStampa>();

            // Carico la tabella contenente i codici presenze
            using ( Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext() )
            {
                // All presence codes are cached in memory once. The per-payslip lookup further
                // down then matches by Id without another query.
                foreach( Libreria.Model.presenzecodici rec in db.presenzecodici )
                {
                    Libreria.GestioneTabelle.Tabelle tabellaPresenze = new Libreria.GestioneTabelle.Tabelle();
                    tabellaPresenze.Id = rec.Id;
                    tabellaPresenze.Descrizione = rec.Tipo.ToString();
                    tipiPresenze.Add( tabellaPresenze );
                }

                // Carico i dipendenti
                List<int> dipendentiContati = new List<int>();

                // Months are encoded as yyyymm so the range compares as plain integers. For
                // example, year 2023 with months 3 to 6 gives 202303..202306. Both ends are
                // inclusive and the range stays within AnnoCorrente.
                int mesecompetenzadal = datiStatistici.AnnoCorrente * 100 + datiStatistici.DalMese;
                int mesecompetenzaal = datiStatistici.AnnoCorrente * 100 + datiStatistici.AlMese;

                // Ottengo i dati
                var records = db.cedolini.Join( db.cedolinitipi,
                    Tced => Tced.IdCedoliniTipi,
                    Tcedtipi => Tcedtipi.Id,
                    ( Tced, Tcedtipi ) => new { Tced, Tcedtipi } )
                    .Where( z => z.Tcedtipi.MeseCompetenza >= mesecompetenzadal && z.Tcedtipi.MeseCompetenza <= mesecompetenzaal &&
                    z.Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == datiStatistici.Azienda.Id &&
                    z.Tcedtipi.Tipo != "D" )
                    .Select( z => new
                    {
                        Id = z.Tced.Id,
                        IdRapporto = z.Tced.rapportilavorovarianti.rapportilavoro.Id,
                        IdAnagrafica = z.Tced.rapportilavorovarianti.rapportilavoro.IdAnagrafica,
                        IdCentroCosto = z.Tced.IdCentroCosto,
                        Tipo = z.Tced.cedolinitipi.Tipo,
                        IdAziendeAttivita = z.Tced.rapportilavorovarianti.IdAziendeAttivita,
                        ProgressivoAssunzione = z.Tced.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                        RagionprineVane = z.Tced.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane,
                        Sesso = z.Tced.rapportilavorovarianti.rapportilavoro.anagrafica.Sesso,
                        DataTerminePrevista = z.Tced.rapportilavorovarianti.rapportilavoro.DataTerminePrevista,
                        IdQualifica = z.Tced.rapportilavorovarianti.IdQualifica,
                        DescrizioneQualifica = z.Tced.rapportilavorovarianti.qualifiche.Descrizione,
                        GiorniLavorati = z.Tced.GiorniLavorati,
                        GiorniRetribuiti = z.Tced.GiorniRetribuiti,
                        OreLavorate = z.Tced.OreLavorate,
                        OreCig = z.Tced.OreCig,
                        FerieMese = z.Tced.FerieMese,
                        PermessiMese = z.Tced.PermessiMese,
                        TipoMaturazioneFerie = z.Tced.rapportilavorovarianti.rapportilavoro.TipoMaturazioneFerie,
                        TipoMaturazionePermessi = z.Tced.rapportilavorovarianti.rapportilavoro.TipoMaturazionePermessi,
                        ImponibilprineVane = z.Tced.cedolinipiede.Sum( z => z.ImponibilprineVane ),
                        CompetenzeLorde = z.Tced.cedolinipiede.Sum( z => z.CompetenzeLorde ),
                    } )
                    .ToList();

                // The activity, cost centre and payslip-type filters run in memory after ToList().
                // Every payslip for the company and month range is loaded first and then narrowed
                // here.
                if ( datiStatistici.Attivita != null )
                {
                    records = records.Where( Z => datiStatistici.Attivita.Id == Z.IdAziendeAttivita ).ToList();
                }

                if ( datiStatistici.CentroCosto != null )
                {
                    records = records.Where( Z => datiStatistici.CentroCosto.Id == Z.IdCentroCosto ).ToList();
                }

                // With the flag on, payslip types "A" and "U" are both dropped. The two checks are
                // independent, so their order does not change the result.
                if ( datiStatistici.swEsclusioneMensilitaAggiuntive == true )
                {
                    records = records.Where( z => z.Tipo != "A" ).ToList();
                }

                if ( datiStatistici.swEsclusioneMensilitaAggiuntive == true )
                {
                    records = records.Where( z => z.Tipo != "U" ).ToList();
                }

                // A payslip is open-ended ("I") unless bridator employment relationship has a non-null,
                // non-zero expected end date. In that case it is fixed-term ("D").
                string tipoassunzione = string.Empty;
                foreach ( var recordcedolino in records )
                {
                    tipoassunzione = "I";
                    if ( recordcedolino.DataTerminePrevista.IsNullOrZero() == false )
                        tipoassunzione = "D";

                    // This exposes the payslip being processed to the view model, apparently to
                    // show progress.
                    model.Riga = recordcedolino.ProgressivoAssunzione.ToString() + " " + recordcedolino.RagionprineVane;

                    // By default a summary row is keyed by qualification, sex and contract type.
                    // The same key always accumulates into the same row.
                    DatiStatisticiStampa recordSintesi = recordsStatistica.FirstOrDefault( z => z.IdQualifica == recordcedolino.IdQualifica && z.Sesso == recordcedolino.Sesso
                        && z.TipoAssunzione == tipoassunzione );

                    // Type code "T" ignores the contract type in the match, so open-ended and
                    // fixed-term payslips share one row. A reused row keeps the TipoAssunzione of
                    // the first payslip that created it, and a newly created row takes the current
                    // payslip's type.
                    if ( datiStatistici.Tipo.Codice == "T" )
                        recordSintesi = recordsStatistica.FirstOrDefault( z => z.IdQualifica == recordcedolino.IdQualifica && z.Sesso == recordcedolino.Sesso );

                    if ( recordSintesi == null )
                    {
                        recordSintesi = new Model.DatiStatisticiStampa();
                        recordSintesi.IdQualifica = recordcedolino.IdQualifica;
                        recordSintesi.Sesso = recordcedolino.Sesso;
                        recordSintesi.DescrizioneQualifica = recordcedolino.DescrizioneQualifica;
                        recordSintesi.TipoAssunzione = tipoassunzione;
                        recordsStatistica.Add( recordSintesi );
                    }

                    // Headcount goes up only the first time an IdAnagrafica is seen anywhere in
                    // the run. A person with several payslips, or who moves to another
                    // qualification or contract type, is counted once, in whichever row their
                    // first payslip fell. Other rows get their days and hours but not their head.
                    int trovatoIdAnagrafica = 0;
                    if ( dipendentiContati.IndexOf( recordcedolino.IdAnagrafica ) < 0 )
                    {
                        trovatoIdAnagrafica = 1;
                        dipendentiContati.Add( recordcedolino.IdAnagrafica );
                    }

                    recordSintesi.NumeroDipendenti += trovatoIdAnagrafica;

                    // Days are cast to int before adding, so any fractional part of a payslip's
                    // value is dropped. For example, 21.5 adds 21.
                    recordSintesi.GiorniLavorati += recordcedolino.GiorniLavorati.IsNullOrZero() == false ? (int)recordcedolino.GiorniLavorati.Value : 0;
                    recordSintesi.GiorniRetribuiti += recordcedolino.GiorniRetribuiti.IsNullOrZero() == false ? (int)recordcedolino.GiorniRetribuiti.Value : 0;

                    if ( recordcedolino.OreLavorate.IsNullOrZero() == false )
                        recordSintesi.OreLavorate = recordSintesi.OreLavorate.AggiungiValore( recordcedolino.OreLavorate.Value );
                    if ( recordcedolino.OreCig.IsNullOrZero() == false )
                        recordSintesi.OreCig = recordSintesi.OreCig.AggiungiValore( recordcedolino.OreCig.Value );

                    // Leave goes to the day total or the hour total depending on how that
                    // relationship accrues it: "G" means days, anything else means hours. In the
                    // "G" case the value is also truncated to int.
                    if ( recordcedolino.FerieMese.IsNullOrZero() == false )
                    {
                        if ( recordcedolino.TipoMaturazioneFerie == "G" )
                            recordSintesi.GiorniFerie = recordSintesi.GiorniFerie.AggiungiValore( (int)recordcedolino.FerieMese.Value );
                        else
                            recordSintesi.OreFerie = recordSintesi.OreFerie.AggiungiValore( recordcedolino.FerieMese.Value );
                    }

                    if ( recordcedolino.PermessiMese.IsNullOrZero() == false )
                    {
                        if ( recordcedolino.TipoMaturazionePermessi == "G" )
                            recordSintesi.GiorniPermessi = recordSintesi.GiorniPermessi.AggiungiValore( (int)recordcedolino.PermessiMese.Value );
                        else
                            recordSintesi.OrePermessi = recordSintesi.OrePermessi.AggiungiValore( recordcedolino.PermessiMese.Value );
                    }

                    if ( recordcedolino.CompetenzeLorde.IsNullOrZero() == false )
                        recordSintesi.CompetenzeLorde = recordSintesi.CompetenzeLorde.AggiungiValore( recordcedolino.CompetenzeLorde.Value );
                    if ( recordcedolino.ImponibilprineVane.IsNullOrZero() == false )
                        recordSintesi.ImponibilprineVane = recordSintesi.ImponibilprineVane.AggiungiValore( recordcedolino.ImponibilprineVane.Value );

                    // Carico le ore di straordinario
                    List<presenze> records1 = db.presenze.Where( z => z.IdCedolini == recordcedolino.Id && z.IdCodicePresenza != null ).ToList();

                    if ( records1 != null )
                    {
                        foreach ( presenze record in records1 )
                        {
                            Libreria.GestioneTabelle.Tabelle conf = tipiPresenze.FirstOrDefault( z => z.Id == record.IdCodicePresenza );
                            // Only presence codes whose Tipo text is "21" add to overtime. Tipo is
                            // matched as a string because it was loaded with ToString() above.
                            if ( conf != null && conf.Descrizione == "21" )
                            {
                                if ( record.Valore.IsNullOrZero() == false )
                                    recordSintesi.OreStraordinarie = recordSintesi.OreStraordinarie.AggiungiValore( record.Valore );
                            }
                        }
                    }
                }
            }

            // A new collection is returned that holds the same summary row objects as
            // recordsStatistica.
            ObservableCollection<DatiStatisticiStampa> risultato = new ObservableCollection<DatiStatisticiStampa>( recordsStatistica );
            return risultato;
        }
    }
}
