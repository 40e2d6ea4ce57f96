/*
 * Computes a customer's credit exposure against the granted credit limit and applies the
 * configured response when the limit is exceeded. CalcoloFido builds a fresh Model.Fido from two
 * raw SQL reads: open instalment balances grouped by days to due date, and warehouse documents
 * still pending, such as orders, delivery notes, suspended invoices and credit notes. The result
 * is stored in the static field fido, which ctrFido and GestioneFido read right after calling
 * CalcoloFido, so all these calls share that state. ctrFido turns a negative residual into a
 * confirmation, a block of the customer or a password unlock request, while GestioneFido only
 * displays the computed figures in a window.
 */
using Libreria;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Data;
using System.Linq;
using System.Windows.Controls;

namespace LibreriaMagazzino.DataAccess
{
    public static class Fido
    {
        /// <summary>
        /// Holds the last result of CalcoloFido; each call replaces it, so a reader must call
        /// CalcoloFido first and read the field before anything else recomputes it.
        /// </summary>
        static Model.Fido fido = new Model.Fido();
        static DateTime oggi = DateTime.Today;
        //******************************************************************************
        /// <summary>
        /// Controlla se il fido è sforato
        /// </summary>
        /// <param name="idclifor">Id del cliente</param>
        /// <param name="idattivita">Id dell'attivita</param>
        /// <param name="fidodocmag">Cosa deve fare se il fido è stato sforato</param>
        public static bool ctrFido(int? idclifor, int idattivita, string fidodocmag, string ragionprinevane, string gestionefido, decimal? importofido)
        {
            // Returns false when the residual credit is negative and the chosen response refuses
            // the document; in every other case, including unknown gestionefido or fidodocmag
            // codes, it returns true. idclifor must have a value, because .Value throws
            // InvalidOperationException on null. The outcome is read from the static field rather
            // than from the return value, so this call must come before the check below.
            CalcoloFido(idclifor.Value, idattivita, fidodocmag, ragionprinevane, gestionefido, importofido);
            bool fidook = true;
            // Example: FidoConcesso 5000 against Esposizione 5500 gives FidoResiduo -500 and
            // enters the switch; a residual of exactly 0 is still accepted.
            if (fido.FidoResiduo < 0)
            {
                switch (gestionefido)
                {
                    // Under gestionefido C the customer is not blocked yet, and fidodocmag chooses
                    // between asking the user, blocking the customer or requesting a password
                    // unlock.
                    case "C":
                        switch (fidodocmag)
                        {
                            case "S":
                                // No is the default button, so pressing Enter refuses the
                                // document.
                                if (System.Windows.MessageBox.Show("Il Cliente ha superato il fido ,continui ?", InfoGlobali.TitoloMessaggio,
                                                                    System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
                                    fidook = false;
                                break;
                            case "B":
                                System.Windows.MessageBox.Show("Il Cliente ha superato il fido", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Question);
                                // Writes GestioneFido B to the customer record before refusing the
                                // document.
                                BloccaCliente(idclifor);
                                fidook = false;
                                break;
                            case "P":
                                fidook = RichiestaSblocco();
                                break;
                        }
                        break;
                    // With gestionefido B, both S and B refuse outright and no further block is
                    // written; only P still allows an unlock.
                    case "B":
                        switch (fidodocmag)
                        {
                            case "S":
                            case "B":
                                System.Windows.MessageBox.Show("Il Cliente ha superato il fido", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Question);
                                fidook = false;
                                break;
                            case "P":
                                fidook = RichiestaSblocco();
                                break;
                        }
                        break;
                }
            }
            return fidook;
        }

        //****************************************************************
        /// <summary>
        /// calcolo il fido del cliente
        /// </summary>
        public static Model.Fido CalcoloFido(int idclifor, int idattivita, string fidodocmag, string ragionprinevane, string gestionefido, decimal? importofido)
        {
            // A new instance on each call, so totals from a previous customer never carry over.
            fido = new Model.Fido();
            fido.RagionprineVane = ragionprinevane;
            // With either setting null no balances are read, and the object carries only
            // RagionprineVane.
            if (gestionefido == null || fidodocmag == null)
                return fido;
            // FidoConcesso is left at its default when IsNullOrZero is true for importofido.
            if (!importofido.IsNullOrZero())
                fido.FidoConcesso = importofido.Value;


            // Builds the temp table #appscadenze from the customer's instalments on partite of
            // type C, where @idattivita 0 takes every activity. decremento sums amounts plus
            // discounts of incassi typed D or N, incremento does the same for type I, and giorni
            // is the number of days from today to the due date, negative once past due.
            string sql = $"select partitescadenze.Data, partite.TipoPagamento, partitescadenze.Importo, ";
            sql += "(select sum(isnull(importo,0) + isnull(abbuono,0)) from partiteincassi where partiteincassi.IdScadenza = partitescadenze.id and (tipo = 'D' or tipo = 'N')) as decremento, ";
            sql += "(select sum(isnull(importo,0) + isnull(abbuono,0)) from partiteincassi where partiteincassi.IdScadenza = partitescadenze.id and (tipo = 'I')) as incremento, ";
            sql += "cast(0 as decimal(10,2)) as saldo, ";
            sql += "cast(DATEDIFF ( day , CAST(GETDATE() AS DATE) ,data)  as int) as giorni ";
            sql += "into #appscadenze ";
            sql += "from partitescadenze ";
            sql += "inner join partite on partite.id = partitescadenze.IdPartite ";
            sql += $"where partite.IdClifor = @idclifor and (@idattivita = 0 or partite.IdAziendaAttivita = @idattivita) and partite.Tipo = 'C'; ";
            sql += "update #appscadenze set saldo = isnull(importo,0) - isnull(decremento,0) + isnull(incremento,0); ";
            sql += "select * from #appscadenze where saldo <> 0; "; //elimino i documenti che sono stati abbinati


            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                using (var cmd = contesto.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idattivita", idattivita, DbType.Int32));
                    contesto.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            int giorni = 0;
                            decimal saldo = 0;
                            string tipopagamento = string.Empty;
                            giorni = (int)reader["giorni"];
                            if (reader["saldo"] != DBNull.Value)
                                saldo = (decimal)reader["saldo"];
                            if (reader["TipoPagamento"] != DBNull.Value)
                                tipopagamento = (string)reader["TipoPagamento"];
                            // Positive balances are grouped by giorni: 0 or less is overdue, then
                            // 1-30, 31-60, 61-90, 91-120 and over 120 days. Example: 400 with
                            // giorni -5 adds 400 to Scaduto and, when TipoPagamento is RB or TR,
                            // also to ScadutoRiba; RI goes to the Rid subtotal, and any other type
                            // counts only in the bucket total.
                            if (saldo > 0)
                            {
                                if (giorni <= 0)
                                {
                                    fido.Scaduto += saldo;
                                    switch (tipopagamento)
                                    {
                                        case "TR":
                                        case "RB":
                                            fido.ScadutoRiba += saldo;
                                            break;
                                        case "RI":
                                            fido.ScadutoRid += saldo;
                                            break;
                                    }
                                }
                                else if (giorni <= 30)
                                {
                                    fido.MeseCorrente += saldo;
                                    switch (tipopagamento)
                                    {
                                        case "TR":
                                        case "RB":
                                            fido.MeseCorrenteRiba += saldo;
                                            break;
                                        case "RI":
                                            fido.MeseCorrenteRid += saldo;
                                            break;
                                    }
                                }
                                else if (giorni <= 60)
                                {
                                    fido.MeseUno += saldo;
                                    switch (tipopagamento)
                                    {
                                        case "TR":
                                        case "RB":
                                            fido.MeseUnoRiba += saldo;
                                            break;
                                        case "RI":
                                            fido.MeseUnoRid += saldo;
                                            break;
                                    }

                                }
                                else if (giorni <= 90)
                                {
                                    fido.MeseDue += saldo;
                                    switch (tipopagamento)
                                    {
                                        case "TR":
                                        case "RB":
                                            fido.MeseDueRiba += saldo;
                                            break;
                                        case "RI":
                                            fido.MeseDueRid += saldo;
                                            break;
                                    }
                                }
                                else if (giorni <= 120)
                                {
                                    fido.MeseTre += saldo;
                                    switch (tipopagamento)
                                    {
                                        case "TR":
                                        case "RB":
                                            fido.MeseTreRiba += saldo;
                                            break;
                                        case "RI":
                                            fido.MeseTreRid += saldo;
                                            break;
                                    }
                                }
                                else if (giorni > 120)
                                {
                                    fido.OltreTre += saldo;
                                    switch (tipopagamento)
                                    {
                                        case "TR":
                                        case "RB":
                                            fido.OltreTreRiba += saldo;
                                            break;
                                        case "RI":
                                            fido.OltreTreRid += saldo;
                                            break;
                                    }
                                }
                            }
                            else
                            {
                                // A negative balance is summed as a positive NotaCredito, which is
                                // later subtracted from SaldoContabile.
                                if (saldo < 0)
                                    fido.NotaCredito += Math.Abs(saldo);
                            }
                        }
                    }
                }
            }
            // The second read takes warehouse movements of the current company for this customer
            // with TipoRichiesta C, leaving out those flagged swDDTNonFatturare. Sezionale 1 is
            // always included, and Sezionale 99 only when LivelloVisibilita is 9.
            sql = $"select movimentimagazzino.Id, movimentimagazzino.Sezionale, movimentimagazzino.IdFatturaDifferita, movimentimagazzino.TotaleDocumento, movimentimagazzino.swSospeso, ";
            sql += "documentimagazzino.TipoDocumento, documentimagazzino.CausaleRegistrazioneDocumento ";
            sql += "from movimentimagazzino ";
            sql += "inner join documentimagazzino on documentimagazzino.id= movimentimagazzino.IdDocumentiMagazzino ";
            sql += "where movimentimagazzino.IdAzienda = @idazienda and documentimagazzino.TipoRichiesta= 'C' and movimentimagazzino.IdClifor = @idclifor ";
            sql += "      and ((movimentimagazzino.Sezionale = 99 and @livello = 9) or movimentimagazzino.Sezionale = 1) and (movimentimagazzino.swDDTNonFatturare is null or movimentimagazzino.swDDTNonFatturare = 0)";

            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                using (var cmd = contesto.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@livello", InfoGlobali.LivelloVisibilita, DbType.Int32));
                    contesto.Database.OpenConnection();
                    cmd.CommandTimeout = 600;
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            string tipodocumento = String.Empty;
                            int? idfatturadifferita = null;
                            decimal totaledocumento = 0;
                            bool swsospeso = false;
                            int? causale = null;
                            int idtestamov = 0;
                            idtestamov = (int)reader["Id"];

                            tipodocumento = (string)reader["TipoDocumento"];
                            if (reader["IdFatturaDifferita"] != DBNull.Value)
                                idfatturadifferita = (int?)reader["IdFatturaDifferita"];
                            if (reader["TotaleDocumento"] != DBNull.Value)
                                totaledocumento = (decimal)reader["TotaleDocumento"];
                            if (reader["swSospeso"] != DBNull.Value)
                                swsospeso = (bool)reader["swSospeso"];
                            if (reader["CausaleRegistrazioneDocumento"] != DBNull.Value)
                                causale = (int?)reader["CausaleRegistrazioneDocumento"];
                            // Only DDT, FT, IMP and NC documents change the totals; any other
                            // TipoDocumento is read and ignored.
                            switch (tipodocumento)
                            {
                                case "DDT":
                                    if (!idfatturadifferita.IsNullOrZero())
                                        fido.DDTDaFatturare += totaledocumento;
                                    break;

                                case "FT":
                                    // A suspended FT with a registration causale adds its total to
                                    // DocumentiNonContabilizzati, and an NC with the same flags
                                    // subtracts its total from it.
                                    if (swsospeso && !causale.IsNullOrZero())
                                        fido.DocumentiNonContabilizzati += totaledocumento;
                                    break;
                                case "IMP":
                                    // An order counts toward OrdiniInevasi unless
                                    // PreventiviOrdini.CalcoloStato returns T for it; CalcoloStato
                                    // is called once for each IMP row.
                                    if (PreventiviOrdini.CalcoloStato(idtestamov) != "T")
                                        fido.OrdiniInevasi += totaledocumento;
                                    break;
                                case "NC":
                                    if (swsospeso && !causale.IsNullOrZero())
                                        fido.DocumentiNonContabilizzati -= totaledocumento;
                                    break;
                            }

                        }
                    }
                }
            }


            // Credit notes reduce only the overall ledger balance; the Riba and Rid subtotals sum
            // their own buckets without them.
            fido.SaldoContabile = fido.Scaduto + fido.MeseCorrente + fido.MeseUno + fido.MeseDue + fido.MeseTre + fido.OltreTre - fido.NotaCredito;
            fido.SaldoContabileRiba = fido.ScadutoRiba + fido.MeseCorrenteRiba + fido.MeseUnoRiba + fido.MeseDueRiba + fido.MeseTreRiba + fido.OltreTreRiba;
            fido.SaldoContabileRid = fido.ScadutoRid + fido.MeseCorrenteRid + fido.MeseUnoRid + fido.MeseDueRid + fido.MeseTreRid + fido.OltreTreRid;
            // Example: SaldoContabile 3000, DDTDaFatturare 0, OrdiniInevasi 2500 and
            // DocumentiNonContabilizzati 0 give Esposizione 5500, and with FidoConcesso 5000
            // FidoResiduo is -500.
            fido.Esposizione = fido.SaldoContabile + fido.DDTDaFatturare + fido.OrdiniInevasi + fido.DocumentiNonContabilizzati;
            fido.FidoResiduo = fido.FidoConcesso - fido.Esposizione;
            return fido;
        }

        //*********************************************************
        /// <summary>
        /// Bloccoil cliente
        /// </summary>
        private static void BloccaCliente(int? idclifor)
        {
            using (var context = new Libreria.DataContext.LibreriaDBContext())
            {
                // First throws InvalidOperationException when no customer matches the id.
                var cli = context.clifor.First(x => x.Id == idclifor);
                cli.GestioneFido = "B";
                GestioneDB.Salvadati(context);
            }
        }
        //**********************************************************
        /// <summary>
        /// Richiesta di sblocco con password 
        /// </summary>
        private static bool RichiestaSblocco()
        {
            // Read first, because its PasswordFido decides whether a Yes answer alone is enough to
            // unlock.
            var mag = ArchiviProvider.GetDgMagazzino();
            bool ret = true;
            // Answering No, the default button, ends the request with false before any password is
            // asked.
            if (System.Windows.MessageBox.Show("Il Cliente ha superato il fido ,sblocco ?", 
                                                InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, 
                                                System.Windows.MessageBoxImage.Question, 
                                                System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
                return false;
            // With no PasswordFido configured, Yes is enough and the method returns true;
            // otherwise the typed value must pass Varie.ControlloPassword.
            if (!string.IsNullOrEmpty(mag.PasswordFido))
            {
                Controlli.InputBox box = new Controlli.InputBox("Imputare la password di sblocco", Controlli.TipoTexbox.Password, 15);
                box.ShowDialog();

                if (Varie.ControlloPassword(box.ValoreStringa, mag.PasswordFido))
                    ret = true;
                else
                    ret = false;
            }
            return ret;
        }


        //******************************************************************************

        public static bool GestioneFido(int? idclifor, int idattivita, string fidodocmag, string ragionprinevane, string gestionefido, decimal? importofido)
        {
            // The window receives the static fido that this call has just filled, and the method
            // returns true whatever happens in the window.
            CalcoloFido(idclifor.Value, idattivita, fidodocmag, ragionprinevane, gestionefido, importofido);
            WPFFido frmfido = new WPFFido(fido);
            frmfido.ShowDialog();
            return true;
        }

    }
}
