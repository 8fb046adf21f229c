namespace EvteRio.Windows.iGridLib {
    /// <summary>
    /// Indicates that the class is capable of returning the instance of 
    /// iGrid control (for example, when generating a filter string)
    /// </summary>
    public interface IiGridProvider {
        /// <summary>
        /// Gives the owning iGrid instance to code that holds only this provider.
        /// </summary>
        iGrid Grid { get; }
    }
}
