namespace msdatasrc
{
    /// <summary>
    /// Data source interface that the control binds to through its DataSource property. The files
    /// only hand it on, so it declares no members.
    /// </summary>
    public interface DataSource
    {
    }
}
