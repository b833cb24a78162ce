using System;
using Ixvotix.SignalLab;

namespace Ixvotix.VideoLab.Native.VLAxisCapture
{
    public class _AxisOnErrorEvent_ : _AxisOnErrorEventBase_
    {
        protected AxisOnErrorEvent mCallBack;

        public _AxisOnErrorEvent_(System.Object aOwner) : base(aOwner) { }

        public override void Delegate(int P1, string P2, int P3) 
        { 
             AxisOnErrorEventArgs iArgs = new AxisOnErrorEventArgs(P2, P3);
             mCallBack(mOwner, iArgs);
        }

        public void AddReff(int aHandle, string aEventName, AxisOnErrorEvent aDelegate)
        {
            mCallBack = aDelegate;
            AddReffInt(aHandle, aEventName);
        }                     

        public void RemoveReff(int aHandle, string aEventName, AxisOnErrorEvent aDelegate)
        {
            if(aDelegate == null)
                ClearReff(aHandle, aEventName);
        }

        public void CheckReff(int aHandle, string aEventName, AxisOnErrorEvent aDelegate)
        {
            if((aDelegate != null) && (aDelegate.GetInvocationList().GetLength(0) > 0))
            {
                ClearReff(aHandle, aEventName);
                AddReff(aHandle, aEventName, aDelegate);
            }
        }

    }
}
