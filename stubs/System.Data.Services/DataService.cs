// Stand-in for the System.Data.Services server (WCF Data Services), which Mono ships only as a shell.
namespace System.Data.Services
{
    [Flags]
    public enum EntitySetRights { None = 0, ReadSingle = 1, ReadMultiple = 2, AllRead = 3, WriteAppend = 4, WriteReplace = 8, WriteDelete = 16, WriteMerge = 32, AllWrite = 60, All = 63 }

    public interface IDataServiceConfiguration
    {
        void SetEntitySetAccessRule(string name, EntitySetRights rights);
    }

    public class DataService<T>
    {
    }
}
