namespace LordoNetto.DataAccess
{
  ///qui va la data acces vera e propria
    ///in questo caso non serve 
  public class LordoNettoProdiver
  {
    /// <summary>
    /// Takes nothing and sets nothing. The view model only stores the instance.
    /// </summary>
    public LordoNettoProdiver()
    {
    }


  }
}
