namespace Prenotazioni.Model {
public partial class Servizi : Libreria.ZENRELORModel {}
public partial class Cassa : Libreria.ZENRELORModel {}
public partial class Reparti : Libreria.ZENRELORModel {}
public partial class Scontisupplementi : Libreria.ZENRELORModel {}
public partial class Strutturericettive : Libreria.ZENRELORModel {}
public partial class Addebiti : Libreria.ZENRELORModel {}
public partial class Pacchetti : Libreria.ZENRELORModel {}
public partial class Cassaincassi : Libreria.ZENRELORModel {}
public partial class ObservableRepartiList : System.Collections.ObjectModel.ObservableCollection<Reparti> {}
}
