/*
 * Declares the handler signature for error events, without warnings about missing XML doc
 * comments.
 */
#pragma warning disable 1591

namespace Ixvotix
{
namespace VideoLab
{
public delegate  void  AxisOnErrorEvent(object Sender, AxisOnErrorEventArgs Args); 

}; // namespace VideoLab
}; // namespace Ixvotix
#pragma warning restore 1591
