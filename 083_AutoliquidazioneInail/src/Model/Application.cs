/*
 * Root object pairing one DatiSintetico summary with its list of FoglioSalari entries.
 */
using System.Collections.Generic;

namespace AutoliquidazioneInail.Model;

public class Application
{
    public DatiSintetico DatiSintetico { get; set; }
    public List<FoglioSalari> FogliSalari { get; set; }
}
