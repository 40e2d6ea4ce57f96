/*
 * Tests the agents view model and entities: the indexer and IsValid of Agenti and Agentisubagenti,
 * and the duplicate checks of AgentiVVM. Those checks compare the current item with the lists of
 * the agent in ItemCorrente. In the cases here, a row with the same Id as the current item is not
 * counted as its own duplicate.
 */
using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using Agenti.Model;
using Agenti.VVModel;
using Agente = Agenti.Model.Agenti;

namespace Magazzino.Tests
{
    /// <summary>
    /// The agents (295): the required fields of an agent and of a sub-agent, and the duplicate checks
    /// that keep off the save commands of the agent, its customers, sub-agents and commission rules.
    /// The view model's constructor reads the database, so it is made without it.
    /// </summary>
    public class AgentiTests
    {
        private static AgentiVVM Modello(Agente agente)
        {
            // Made without the constructor; only ItemCorrente is set, plus whatever each test
            // assigns.
            var model = (AgentiVVM)RuntimeHelpers.GetUninitializedObject(typeof(AgentiVVM));
            model.ItemCorrente = agente;
            return model;
        }

        [Fact]
        public void Campi_obbligatori_di_agente_e_subagente()
        {
            var agente = new Agente();
            // The indexer returns the error text for a field and null when it is valid; IsValid
            // follows these errors.
            Assert.Equal("Campo obbligatorio", agente["IdClifor"]);
            Assert.False(agente.IsValid);
            // The agent type and the commission basis start filled.
            agente.IdClifor = 7;
            Assert.Null(agente["IdClifor"]);
            Assert.True(agente.IsValid);
            // An empty commission basis counts as missing.
            agente.CalcoloProvvigioni = "";
            Assert.Equal("Campo obbligatorio", agente["CalcoloProvvigioni"]);
            Assert.False(agente.IsValid);

            // A zero rate counts as missing.
            var subagente = new Agentisubagenti { IdSubAgente = 3 };
            Assert.Equal("Campo obbligatorio", subagente["AliquotaProvvigione"]);
            Assert.False(subagente.IsValid);
            // A non-zero rate clears the error.
            subagente.AliquotaProvvigione = 2.5m;
            Assert.Null(subagente["AliquotaProvvigione"]);
            Assert.True(subagente.IsValid);
        }

        [Fact]
        public void Un_anagrafica_gia_agente_non_si_salva_due_volte()
        {
            var model = Modello(new Agente { IdClifor = 7 });
            model.ElencoAgenti = new ObservableCollection<ListaAgenti> { new ListaAgenti { Id = 1, Codice = 1, Idclifor = 7 } };

            // Client 7 is already agent code 1, so the current agent is a duplicate.
            Assert.True(model.AgenteDuplicato());
            // On a duplicate the client is cleared to 0 and a message is shown.
            Assert.Equal(0, model.ItemCorrente.IdClifor);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Agente già inserito", System.Windows.MessageBox.Shown);

            // The saved agent itself is no duplicate.
            model.ItemCorrente = new Agente { Id = 1, IdClifor = 7 };
            // Id 1 is the list entry itself.
            Assert.False(model.AgenteDuplicato());
        }

        [Fact]
        public void Cliente_gia_collegato_con_la_stessa_destinazione()
        {
            // Agent 5 has client 20 with no destination (row 10) and client 21 with destination 30
            // (row 11).
            var model = Modello(new Agente
            {
                Id = 5,
                ListaAgenticlifor = new ObservableCollection<Agenticlifor>
                {
                    new Agenticlifor { Id = 10, IdAgenti = 5, IdClifor = 20 },
                    new Agenticlifor { Id = 11, IdAgenti = 5, IdClifor = 21, IdDestinazione = 30 }
                }
            });

            // Destination 0 counts as none.
            model.AgenteCliforCorrente = new Agenticlifor { IdAgenti = 5, IdClifor = 20, IdDestinazione = 0 };
            // Client 20 with destination 0 matches row 10.
            Assert.True(model.ClienteDuplicato());
            model.AgenteCliforCorrente = new Agenticlifor { IdAgenti = 5, IdClifor = 20, IdDestinazione = 31 };
            // Destination 31 differs from row 10's missing destination, so this is not a
            // duplicate.
            Assert.False(model.ClienteDuplicato());
            model.AgenteCliforCorrente = new Agenticlifor { IdAgenti = 5, IdClifor = 21, IdDestinazione = 30 };
            // Same client and destination as row 11.
            Assert.True(model.ClienteDuplicato());
            // The row being edited is not compared with itself.
            model.AgenteCliforCorrente = new Agenticlifor { Id = 11, IdAgenti = 5, IdClifor = 21, IdDestinazione = 30 };
            Assert.False(model.ClienteDuplicato());
        }

        [Fact]
        public void Subagente_gia_presente()
        {
            var model = Modello(new Agente
            {
                Id = 5,
                ListaSubAgente = new ObservableCollection<Agentisubagenti> { new Agentisubagenti { Id = 1, IdAgente = 5, IdSubAgente = 8 } }
            });

            model.AgenteSubAgenteCorrente = new Agentisubagenti { IdAgente = 5, IdSubAgente = 8 };
            // Sub-agent 8 is already linked to agent 5 in row 1.
            Assert.True(model.SubAgenteDuplicato());
            model.AgenteSubAgenteCorrente = new Agentisubagenti { Id = 1, IdAgente = 5, IdSubAgente = 8 };
            // With Id 1 the current row is that same row.
            Assert.False(model.SubAgenteDuplicato());
        }

        [Fact]
        public void Provvigione_con_le_stesse_chiavi()
        {
            var model = Modello(new Agente
            {
                Id = 5,
                ListaProvvigioni = new ObservableCollection<Agentiprovvigioni>
                {
                    new Agentiprovvigioni { Id = 1, IdAgente = 5, IdClifor = 20, IdArticoli = 40 },
                    new Agentiprovvigioni { Id = 2, IdAgente = 5, IdProduttore = 3 }
                }
            });

            // Same client 20 and article 40 as rule 1, with no producer on either.
            model.AgenteProvvigioneCorrente = new Agentiprovvigioni { IdAgente = 5, IdClifor = 20, IdArticoli = 40 };
            Assert.True(model.ProvvigioniDuplicato());
            // The producer is a key too.
            model.AgenteProvvigioneCorrente = new Agentiprovvigioni { IdAgente = 5, IdClifor = 20, IdArticoli = 40, IdProduttore = 3 };
            // Producer 3 makes the keys differ from rule 1.
            Assert.False(model.ProvvigioniDuplicato());
            // A saved rule is compared with the others only.
            model.AgenteProvvigioneCorrente = new Agentiprovvigioni { Id = 2, IdAgente = 5, IdProduttore = 3 };
            Assert.False(model.ProvvigioniDuplicato());
            // Id 1 with only producer 3 matches rule 2, a different row, so it is a duplicate.
            model.AgenteProvvigioneCorrente = new Agentiprovvigioni { Id = 1, IdAgente = 5, IdProduttore = 3 };
            Assert.True(model.ProvvigioniDuplicato());
        }
    }
}
