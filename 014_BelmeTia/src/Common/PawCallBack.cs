/*
 * Declares three delegate types that take and return an object, and keeps one static slot each for
 * an initialization handler, a load handler and an API-result handler. UnmanagedFunctionPointer
 * with Cdecl fixes the calling convention used when such a delegate is turned into a native
 * function pointer. Each slot is null until assigned.
 */
using EMVCore.Common;
using System.Runtime.InteropServices;

namespace BelmeTia.Common
{
    /// <summary>
    /// コールバッククラス（Web用）
    /// </summary>
    public class PawCallBack : CallBack
    {
        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        public delegate object APIResultCallbackDelegate( object obj );

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        public delegate object DelegateOnInitialized(object obj);

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        public delegate object DelegateOnLoaded(object obj);


        #region プロパティ

        private static PawCallBack.DelegateOnInitialized _onInitialized;
        public static PawCallBack.DelegateOnInitialized OnInitialized
        {
            get { return _onInitialized; }
            set { _onInitialized = value; }
        }

        private static PawCallBack.DelegateOnLoaded _onLoaded;
        public static PawCallBack.DelegateOnLoaded OnLoaded
        {
            get { return _onLoaded; }
            set { _onLoaded = value; }
        }
        #endregion

        /// <summary>
        /// Holding the delegate in a static field keeps it reachable while it is assigned, so it is
        /// not garbage-collected while native code may still call it.
        /// </summary>
        private static APIResultCallbackDelegate _apiResultCallback;

        public static APIResultCallbackDelegate APIResultCallback
        {
            get { return _apiResultCallback; }
            set { _apiResultCallback = value; }
        }


    }
}
