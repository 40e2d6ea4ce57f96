/*
 * Describes one accounting registration as a plain data object. It holds header fields, nullable
 * document and VAT protocol data, its detail lines in ListaConti and ListaIva, and customer data
 * in Cliente and AnagraficaCliente. Unlike FileContabxml, which holds a list of these, no property
 * here raises change notifications.
 */
using System;
using System.Collections.ObjectModel;

namespace Primanota
{
    namespace Model
    {
        public class Primanota
        {
            public int Id { get; set; }
            public int Azienda { get; set; }
            public int Attivita { get; set; }
            public int Esercizio { get; set; }
            public DateTime DataRegistrazione { get; set; }
            public int NumeroRegistrazione { get; set; }
            public string CausaleContabile { get; set; }
            public string DescrizioneRegistrazione { get; set; }
            public DateTime? DataDocumento { get; set; }
            public string NumeroDocumento { get; set; }
            public int? ProtocolloIva { get; set; }
            public int? ProtocolloIvaBis { get; set; }
            public int? ProtocolloCEEIva { get; set; }
            public int? ProtocolloCEEIvaBis { get; set; }
            public DateTime? DataCompetenza { get; set; }
            /// <summary>
            /// Nullable, and not computed from ListaConti or ListaIva; it holds whatever the caller
            /// assigns.
            /// </summary>
            public decimal? TotaleRegistrazione { get; set; }
            public string TipoContropartita { get; set; }
            public int? Contropartita { get; set; }
            public string TipoBlackList { get; set; }
            public bool? swSpesometro { get; set; }
            public bool? swProtocolloBloccato { get; set; }
            public string swAperturaChiusura { get; set; }
            public string NoleggioLeasing { get; set; }
            public bool? swAutoFattura { get; set; }
            public bool? swSanMarino { get; set; }
            public bool? swOperazioniTurismo { get; set; }
            public DateTime? DataRegistroIva { get; set; }
            /// <summary>
            /// Both collections start null because they have no initializer, so a caller must
            /// create them before adding lines.
            /// </summary>
            public ObservableCollection<Primanotaconti> ListaConti { get; set; }
            public ObservableCollection<Primanotaiva> ListaIva { get; set; }
            public CliforExport Cliente { get; set; }
            public Anagrafica AnagraficaCliente { get; set; }
        }
    }
}
