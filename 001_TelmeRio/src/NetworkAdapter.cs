/*
 * Holds one network adapter's name, identifier and description as untyped objects.
 * NetworkAdapterList fills these from the system's interfaces and reads them back when it formats
 * its listing.
 */
namespace TelmeRio
{
    public class NetworkAdapter
    {
        private object _Name;
        private object _GUID;
        private object _Description;

        public object Name
        {
            get
            {
                return _Name;
            }
            set
            {
                _Name = value;
            }
        }

        public object GUID
        {
            get
            {
                return _GUID;
            }
            set
            {
                _GUID = value;
            }
        }

        public object Description
        {
            get
            {
                return _Description;
            }
            set
            {
                _Description = value;
            }
        }
    }
}
