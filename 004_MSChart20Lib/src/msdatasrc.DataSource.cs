namespace msdatasrc
{
    /// <summary>
    /// Data source interface that the control binds to through its DataSource property. It is
    /// only handed on, so it declares no members.
    /// </summary>
    public interface DataSource
    {
    }
}
