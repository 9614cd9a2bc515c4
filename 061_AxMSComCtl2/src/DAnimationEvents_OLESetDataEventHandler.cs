/*
 * Handler type for set-data requests, taking the sender and its argument object.
 */
namespace AxMSComCtl2
{
    public delegate void DAnimationEvents_OLESetDataEventHandler(object sender, DAnimationEvents_OLESetDataEvent e);
}
