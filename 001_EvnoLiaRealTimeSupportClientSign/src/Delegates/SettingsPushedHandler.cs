/*
 * Async callback receiving PushedSettings when the hub calls SettingsPushed on the sender.
 */
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    public delegate Task SettingsPushedHandler(PushedSettings settings);
}
