namespace CALRIRIA.ORDINI.FORM.Prenotazioni
{
    /// <summary>
    /// The wait form the order and booking forms show: the grid's wait form (004's WaitFormGriglia)
    /// under the name their designers use.
    /// </summary>
    public class WaitFormPrenotazioni : CALRIRIA.GRIGLIE.uc.WaitFormGriglia
    {
    }
}
