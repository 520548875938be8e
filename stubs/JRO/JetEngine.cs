// Stand-in for Microsoft Jet and Replication Objects (msjro.dll, JRO.JetEngine), which 012_IxneVik's
// mod82DBBACKUP calls to compact the Access database. There is no Jet engine here, so compaction always
// fails with an exception; the caller's Catch leaves the database as it is.
namespace JRO
{
    public class JetEngine
    {
        public void CompactDatabase(string sourceConnection, string destConnection)
        {
            throw new System.NotSupportedException("Jet database compaction is not available on this system.");
        }
    }
}
