#region

using System;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Dmag.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;

#endregion

namespace Dmag.DataAccess
{
    public partial class DmagProvider
    {
        public DMAGSostStampa CaricaDMAGSostStampa(DMAGSost TDMAGSost)
        {
            var Risultato = new DMAGSostStampa();
            int MeseInizio, MeseFine;
            // MeseCompetenza is encoded as year*100+month, so for 2024 the range is 202401 to
            // 202412.
            MeseInizio = TDMAGSost.Anno * 100 + 1;
            MeseFine = TDMAGSost.Anno * 100 + 12;
            using (var Db = new LibreriaDBContext())
            {
                var T1 = Db.rapportilavoro;
                var T2 = Db.rapportilavorovarianti;
                // This stays an IQueryable, so the month filter and the footer sums run in the
                // database.
                var T3 = Db.cedolini.Where(z => z.cedolinitipi.MeseCompetenza >= MeseInizio && z.cedolinitipi.MeseCompetenza <= MeseFine);
                var Query2 = (from Tced in T3
                    select new
                    {
                        IdCedolini = Tced.Id,
                        Tced.IdRapportoLavoroVarianti,
                        Tced.cedolinitipi.MeseCompetenza,
                        Tced.GiorniAnf,
                        Tced.GiorniLavorati,
                        ImponibilprineVane = Tced.cedolinipiede.Sum(z2 => z2.ImponibilprineVane),
                        AnfCorrente = Tced.cedolinipiede.Sum(z2 => z2.AnfCorrente),
                        AnfArretrati = Tced.cedolinipiede.Sum(z2 => z2.AnfArretrati)
                    });
                var Query1 =
                    T1.GroupJoin(
                        from Trlv in T2
                        join Tcedolini in Query2 on Trlv.Id equals Tcedolini.IdRapportoLavoroVarianti into listacedolini
                        select new
                        {
                            Trlv.IdRapportoLavoro,
                            Trlv.TipoContrattoAgricoli,
                            Trlv.AreaAgricoli,
                            Qualifica = Trlv.LivelloAgricoli,
                            Categoria = Trlv.CategoriaContrattualeAgricoli,
                            listacedolini
                        },
                        Trl => Trl.Id,
                        Trapportolavorovarianti => Trapportolavorovarianti.IdRapportoLavoro,
                        (Trl, listavarianti) => new
                        {
                            IdAnagrafica = Trl.anagrafica.Id,
                            CodiceFiscaleDipendente = Trl.anagrafica.CodiceFiscale,
                            Trl.DataAssunzione,
                            DataCessazione = Trl.DataLicenziamento,
                            TipoAssunzione = Trl.DataTerminePrevista != null ? "D" : "I",
                            Trl.ProgressivoAssunzione,
                            CognomeDipendente = Trl.anagrafica.Cognome,
                            NomeDipendente = Trl.anagrafica.Nome,
                            DataNascitaDipendente = Trl.anagrafica.DataNascita,
                            SessoDipendente = Trl.anagrafica.Sesso,
                            ComuneNascitaDipendente = Trl.anagrafica.LuogoNascita,
                            ComuneResidenzaDipendente = Trl.anagrafica.LocalitaLegale,
                            CapResidenzaDipendente = Trl.anagrafica.CapLegale,
                            listavarianti
                        })
                    .Where(z => z.IdAnagrafica == TDMAGSost.Dipendente.IdRapportoLavoro);
                DateTime DataMinimaAssunzione = DateTime.MinValue;
                DateTime? DataMinimaCessazione = null;
                // Only employment relations hired on or before the declaration year are included.
                foreach (var record in Query1.Where(z => z.DataAssunzione.Year <= TDMAGSost.Anno))
                {
                    // Matching properties are copied from every record, so values from the last
                    // record win unless they are set again below.
                    GestioneDB.CopiaProprieta(record, Risultato);
                    var DatiComuneNascita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(z =>
                        z.Codice == record.ComuneNascitaDipendente.PadLeft(4, '0'));
                    Risultato.ComuneNascitaDipendente = DatiComuneNascita.Descrizione;
                    Risultato.ProvinciaNascitaDipendente = DatiComuneNascita.CodiceAuto;

                    // DateTime.MinValue marks that no record has been seen yet. After the first
                    // record, the earliest hiring date is kept.
                    if (DataMinimaAssunzione == DateTime.MinValue)
                        DataMinimaAssunzione = record.DataAssunzione;
                    if (record.DataAssunzione < DataMinimaAssunzione)
                        DataMinimaAssunzione = record.DataAssunzione;

                    // The first nonzero termination date seeds the value. After that, the latest
                    // nonzero one is kept across records.
                    if (!DataMinimaCessazione.HasValue && !record.DataCessazione.IsNullOrZero())
                        DataMinimaCessazione = record.DataCessazione;
                    if (!record.DataCessazione.IsNullOrZero() && record.DataCessazione.Value > DataMinimaCessazione)
                        DataMinimaCessazione = record.DataCessazione;


                    if (!record.DataNascitaDipendente.IsNullOrZero())
                        Risultato.DataNascitaDipendente = record.DataNascitaDipendente.Value.ToString("dd/MM/yyyy");
                    Risultato.ProgressivoAssunzione = record.ProgressivoAssunzione.ToString();
                    if (record.TipoAssunzione == "D")
                        Risultato.TipoDenunciaOTD = "OTD";
                    else
                        Risultato.TipoDenunciaOTD = "OTI";
                    foreach (var variante in record.listavarianti)
                    {
                        // Category and qualification are overwritten for each variant, so the last
                        // variant enumerated sets them.
                        Risultato.Categoria = variante.Categoria.ToString();
                        Risultato.Qualifica = variante.Qualifica;
                        foreach (var riga in variante.listacedolini)
                        {
                            int Meseinteresse = riga.MeseCompetenza % 100;
                            // Each monthly slot is found by property name built from the
                            // competence month, e.g. 202403 % 100 = 3 gives "Mese03",
                            // "TipoContratto031" and "Giorni031". The result type must expose
                            // these properties for months 01 to 12. A later payslip for the same
                            // month overwrites the earlier values.
                            Risultato.GetType().GetProperty("Mese" + Meseinteresse.ToString("00"))
                                .SetValue(Risultato, InfoGlobali.DescrizioneMese(Meseinteresse), null);
                            Risultato.GetType().GetProperty("TipoContratto" + Meseinteresse.ToString("00") + "1")
                                .SetValue(Risultato, variante.TipoContrattoAgricoli, null);
                            Risultato.GetType().GetProperty("TipoRetribuzione" + Meseinteresse.ToString("00") + "1")
                                .SetValue(Risultato, "O", null);
                            if (!riga.GiorniLavorati.IsNullOrZero())
                                Risultato.GetType().GetProperty("Giorni" + Meseinteresse.ToString("00") + "1")
                                    .SetValue(Risultato, ((int)riga.GiorniLavorati.Value).ToString(), null);
                            if (!riga.ImponibilprineVane.IsNullOrZero())
                                Risultato.GetType().GetProperty("Retribuzioni" + Meseinteresse.ToString("00") + "1")
                                    .SetValue(Risultato, riga.ImponibilprineVane.ToString(), null);
                            // The second line of a month, with pay type "A", is written only when
                            // both the allowance days and the current allowance are nonzero.
                            // Arrears are summed in the query but never written here.
                            if (!riga.GiorniAnf.IsNullOrZero() && !riga.AnfCorrente.IsNullOrZero())
                            {
                                Risultato.GetType().GetProperty("TipoContratto" + Meseinteresse.ToString("00") + "2")
                                    .SetValue(Risultato, variante.TipoContrattoAgricoli, null);
                                Risultato.GetType().GetProperty("TipoRetribuzione" + Meseinteresse.ToString("00") + "2")
                                    .SetValue(Risultato, "A", null);
                                if (!riga.GiorniAnf.IsNullOrZero())
                                    Risultato.GetType().GetProperty("Giorni" + Meseinteresse.ToString("00") + "2")
                                        .SetValue(Risultato, riga.GiorniAnf.Value.ToString(), null);
                                if (!riga.AnfCorrente.IsNullOrZero())
                                    Risultato.GetType().GetProperty("Retribuzioni" + Meseinteresse.ToString("00") + "2")
                                        .SetValue(Risultato, riga.AnfCorrente.ToString(), null);
                            }
                        }
                    }

                    // These are reassigned on every record, so after the loop they reflect all
                    // records.
                    if (DataMinimaAssunzione != DateTime.MinValue)
                        Risultato.DataAssunzione = DataMinimaAssunzione.ToString("dd/MM/yyyy");
                    if (!DataMinimaCessazione.IsNullOrZero())
                        Risultato.DataCessazione = DataMinimaCessazione.Value.ToString("dd/MM/yyyy");
                }
            }

            return Risultato;
        }
    }

}
