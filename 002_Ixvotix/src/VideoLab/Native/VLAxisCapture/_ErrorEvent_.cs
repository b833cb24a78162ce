using System;
using Ixvotix.SignalLab;

namespace Ixvotix.VideoLab.Native.VLAxisCapture
{
    public class _ErrorEvent_ : _ErrorEventBase_
    {
        protected ErrorEvent mCallBack;

        public _ErrorEvent_(System.Object aOwner) : base(aOwner) { }

        public override void Delegate(int P1, string P2, int P3, ref bool P4) 
        { 
             ErrorEventArgs iArgs = new ErrorEventArgs(P2, P3, P4);
             mCallBack(mOwner, iArgs);
             P4 = iArgs.Handled;
        }

        public void AddReff(int aHandle, string aEventName, ErrorEvent aDelegate)
        {
            mCallBack = aDelegate;
            AddReffInt(aHandle, aEventName);
        }                     

        public void RemoveReff(int aHandle, string aEventName, ErrorEvent aDelegate)
        {
            if(aDelegate == null)
                ClearReff(aHandle, aEventName);
        }

        public void CheckReff(int aHandle, string aEventName, ErrorEvent aDelegate)
        {
            if((aDelegate != null) && (aDelegate.GetInvocationList().GetLength(0) > 0))
            {
                ClearReff(aHandle, aEventName);
                AddReff(aHandle, aEventName, aDelegate);
            }
        }

    }
}
