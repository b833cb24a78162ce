using System;

namespace Ixvotix.VideoLab
{
    public class AxisOnErrorEventArgs : EventArgs
    {
        private string _m_AMessage;
        public string AMessage
        {
            get { return _m_AMessage; }
        }

        private int _m_ErrorCode;
        public int ErrorCode
        {
            get { return _m_ErrorCode; }
        }

        public AxisOnErrorEventArgs(string _a_AMessage, int _a_ErrorCode)
        {
            _m_AMessage = _a_AMessage;
            _m_ErrorCode = _a_ErrorCode;
        }
    }
}
