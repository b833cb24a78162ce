using System;
using Ixvotix.SignalLab;

namespace Ixvotix.VideoLab.Native.VLAxisCapture
{
    public class _WarningEvent_ : _WarningEventBase_
    {
        protected WarningEvent mCallBack;

        public _WarningEvent_(System.Object aOwner) : base(aOwner) { }

        public override void Delegate(int P1, string P2, int P3) 
        { 
             WarningEventArgs iArgs = new WarningEventArgs(P2, P3);
             mCallBack(mOwner, iArgs);
        }

        public void AddReff(int aHandle, string aEventName, WarningEvent aDelegate)
        {
            mCallBack = aDelegate;
            AddReffInt(aHandle, aEventName);
        }                     

        public void RemoveReff(int aHandle, string aEventName, WarningEvent aDelegate)
        {
            if(aDelegate == null)
                ClearReff(aHandle, aEventName);
        }

        public void CheckReff(int aHandle, string aEventName, WarningEvent aDelegate)
        {
            if((aDelegate != null) && (aDelegate.GetInvocationList().GetLength(0) > 0))
            {
                ClearReff(aHandle, aEventName);
                AddReff(aHandle, aEventName, aDelegate);
            }
        }

    }
}
