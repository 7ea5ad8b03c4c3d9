/*
 * Plain data describing a node: its ID, key, address and port.
 */
namespace CACommon
{
    public class CNode
    {
        public int ID { get; set; } = 0;
        public string Key { get; set; }
        public string IP { get; set; }
        public int Port { get; set; } = 0;
    }
}
