/*
 * Async callback receiving a SettingsPushResult, used by IReceiverHubClient's SettingsApplied
 * event.
 */
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    public delegate Task SettingsAppliedHandler(SettingsPushResult settingsResult);
}
