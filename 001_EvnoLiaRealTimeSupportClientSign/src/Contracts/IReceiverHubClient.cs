/*
 * Contract for the receiving side of the hub, counterpart to ISenderHubClient. It exposes the
 * underlying HubConnection and events for installations found or lost and receivers joining or
 * leaving. Further events report files received, settings applied, and shipping success or
 * failure. Its methods register a receiver, look up installations and their receivers, and trigger
 * remote actions on an installation addressed by markerId.
 */
using Microsoft.AspNetCore.SignalR.Client;
using EvnoLia.RealTimeSupport.Client.SignalR.Delegates;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using EvnoLia.Results;
using System;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Contracts
{
    public interface IReceiverHubClient
    {
        // Properties

        HubConnection Connection { get; }



        // Events

        event InstallationHandler InstallationFound;
        event InstallationHandler InstallationLost;

        event ReceiverForInstallationHandler AnotherReceiverJoined;
        event ReceiverForInstallationHandler AnotherReceiverLeft;
        event ReceiverForInstallationHandler AnyReceiverJoined;
        event ReceiverForInstallationHandler AnyReceiverLeft;

        event RequestedFilesReceivedHandler RequestedFilesReceived;
        event SettingsAppliedHandler SettingsApplied;
        event ShipSucceededHandler ShipSucceeded;
        event ShipFailedHandler ShipFailed;



        // Methods

        Task<Result> RegisterReceiver(Rest.RequestModels.ReceiverMeta receiverMeta);

        Task<Result<Installation>> FindInstallationByMarkerIdAsync(string markerId);

        Task<Result<IEnumerable<ReceiverMeta>>> ListSubscribedReceiversAsync(string markerId);

        Task<Result<IEnumerable<Installation>>> ListInstallationsAsync();

        //Remote actions

        //Collect files
        Task<Result> RequestFiles(string markerId, Rest.RequestModels.CollectableFilesFilters filters);

        //Ship order
        Task<ValueResult<Guid>> ShipOrderById(string markerId, int orderId);
        /// <summary>
        /// Unlike ShipOrderById and PushSettings, which return a Guid inside a ValueResult,
        /// unshipping returns the RestResult carrying an UnshipResult directly.
        /// </summary>
        Task<Rest.ResultModels.RestResult<UnshipResult>> UnshipOrderById(string markerId, int orderId);

        Task<Result> MarkFilesReceivedSuccessfully(Guid correlationId, string fileName);

        //Push settings
        Task<ValueResult<Guid>> PushSettings(string markerId, IDictionary<string, object> settings, bool forceApply);
    }
}
